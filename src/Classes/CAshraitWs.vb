' Wraps a SOAP authorization service for card transactions and keeps a queue of approved
' transaction records between calls. Each authorization method sends the merchant credentials with
' the card data. On a zero result it appends the returned TransactionRecord to the shared
' TransArray and hands back ResultRecord. The deposit methods later send that whole queue, and
' DepositTransactionsEx empties it once the service accepts it, so authorizations must come before
' a deposit. Every call returns 0 for success or the service's non-zero code. In some methods a
' caught exception becomes ErrException.
Imports SmartRetailTester.Classes
Imports SmartRetailTester.AshraitService
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.ServiceModel.Channels
Imports SmartRetailTester.AshraitService.ABSRequestSoapClient

Namespace Classes
Public Class CAshraitWs

    ''' <summary>
    ''' These three values go into every request body. The exception is GetTerminalData, which uses
    ''' its Retailer argument as the merchant number instead of MerchantNumber.
    ''' </summary>
    Public Property MerchantNumber As String = "<merchant-number>"
    Public Property UserName As String = "<user-name>"
    Public Property Password As String = "<password>"

    ''' <summary>
    ''' Sends the input already built into the older single-string format. There is no Try here, so
    ''' a communication or service exception reaches the caller. On a non-zero result, Int_Ot keeps
    ''' whatever the caller passed and nothing is queued.
    ''' </summary>
    Public Function AuthCreditCardLegacy(ByVal Int_In As CIntIn, ByRef Int_Ot As String) As Integer
        Dim objRequest As AshraitService.AuthCreditCardLegacyRequest
        Dim objBody As New AshraitService.AuthCreditCardLegacyRequestBody()

        objBody.MerchantNumber = MerchantNumber
        objBody.UserName = UserName
        objBody.Password = Password
        'Legacy, old format of input string, no other info
        objBody.Intin = Int_In.BuildINT_INWithTrack2
        objRequest = New AshraitService.AuthCreditCardLegacyRequest(objBody)

        Dim objResponse As AshraitService.AuthCreditCardLegacyResponse

        ' This prepared response is replaced by the object the service call returns. It only gives
        ' objResponse a value before that call.
        Dim rBody As New AshraitService.AuthCreditCardLegacyResponseBody()
        rBody.TransactionRecord = ""
        rBody.ResultRecord = ""
        objResponse = New AshraitService.AuthCreditCardLegacyResponse(rBody)

        ' A new client is created for each request. Its parameterless constructor takes the
        ' endpoint from the application configuration, as WCF clients do.
        Dim abr As New AshraitService.ABSRequestSoapClient
        objResponse = abr.AuthCreditCardLegacy(objRequest)

        If objResponse.Body.AuthCreditCardLegacyResult = 0 Then
            TransArray.Add(objResponse.Body.TransactionRecord)
            Int_Ot = objResponse.Body.ResultRecord
            Return 0
        Else
            Return objResponse.Body.AuthCreditCardLegacyResult
        End If

    End Function

    ''' <summary>
    ''' Builds the request from separate fields rather than one preformatted string. Any exception
    ''' during the call is logged and reported as ErrException instead of propagating.
    ''' </summary>
    Public Function AuthCreditCardFull(ByVal Int_In As CIntIn, ByRef Int_Ot As String) As Integer
        Dim retval As Integer = -1
        Dim objBody As New AshraitService.AuthCreditCardFullRequestBody()
        objBody.MerchantNumber = MerchantNumber
        objBody.UserName = UserName
        objBody.Password = Password
        ' Date and time come from one read of the clock, so they describe the same instant. Two
        ' separate reads just before midnight could send a new date with a time of 23:59.
        Dim dtNow As DateTime = DateTime.Now
        objBody.TransactionDate_yyyyMMdd = dtNow.ToString("yyyyMMdd")
        objBody.TransactionTime_HHmm = dtNow.ToString("HHmm")
        objBody.Track2 = Int_In.Track2
        objBody.Amount = Int_In.Amount
        ' Pads to at least two digits. A value of 1 becomes "01" and 53 stays "53", while 100
        ' would keep all three digits.
        objBody.TransactionType = CInt(Int_In.TransactionType).ToString("00")
        ' Credit terms and currency go as plain integers, for example 8 for installments and 376
        ' for shekels.
        objBody.CreditTerms = CInt(Int_In.CreditTerm)
        objBody.Currency = CInt(Int_In.CurrencyCode)
        objBody.Code = CInt(Int_In.TransactionCode).ToString("00")

        DllLog("Arguments for function AuthCreditCardFull")
        DllLog("TransactionDate_yyyyMMdd = " & objBody.TransactionDate_yyyyMMdd)
        DllLog("TransactionTime_HHmm = " & objBody.TransactionTime_HHmm)
        DllLog("INT_IN = " & Int_In.INT_IN)

        Dim objRequest As New AshraitService.AuthCreditCardFullRequest(objBody)

        Dim rBody As New AshraitService.AuthCreditCardFullResponseBody()
        rBody.TransactionRecord = ""
        rBody.ResultRecord = ""
        Dim objResponse As New AshraitService.AuthCreditCardFullResponse(rBody)

        Dim abr As New AshraitService.ABSRequestSoapClient
        Try
            DllLog("Calling function AuthCreditCardFull")
            objResponse = abr.AuthCreditCardFull(objRequest)
            retval = objResponse.Body.AuthCreditCardFullResult
            ' Only an approved result is queued for deposit and copied into Int_Ot.
            If retval = 0 Then
                TransArray.Add(objResponse.Body.TransactionRecord)
                Int_Ot = objResponse.Body.ResultRecord
                DllLog("AuthCreditCardFull() return result: " & retval)
                DllLog("Result record = " & Int_Ot)
                Return 0
            Else
                Return objResponse.Body.AuthCreditCardFullResult
            End If
        Catch ex As Exception
            DllLog("ERR Exception while calling WS function AuthCreditCardFull")
            DllLog(ex.Message)
            Return Modules.ErrorCodes.ErrException
        End Try
    End Function

    ''' <summary>
    ''' Has no Try, so exceptions reach the caller. termData is changed only when the result is 0.
    ''' </summary>
    Public Function GetTerminalData(ByVal Retailer As String, ByRef termData As String) As Integer
        Dim objBody As New AshraitService.GetTerminalDataRequestBody()

        objBody.MerchantNumber = Retailer
        objBody.UserName = UserName
        objBody.Password = Password
        Dim objRequest As New AshraitService.GetTerminalDataRequest(objBody)

        Dim rBody As New AshraitService.GetTerminalDataResponseBody()
        rBody.TermData = ""
        Dim objResponse As New AshraitService.GetTerminalDataResponse(rBody)

        Dim abr As New AshraitService.ABSRequestSoapClient
        objResponse = abr.GetTerminalData(objRequest)

        If objResponse.Body.GetTerminalDataResult = 0 Then
            termData = objResponse.Body.TermData
            Return 0
        Else
            Return objResponse.Body.GetTerminalDataResult
        End If

    End Function

    ''' <summary>
    ''' Sends the whole queue and returns the service's result. It calls the service even when
    ''' TransArray is empty, and it leaves TransArray unchanged afterwards, so the same records
    ''' remain queued.
    ''' </summary>
    Public Function DepositTransactions() As Integer
        Dim objBody As New AshraitService.DepositTransactionsRequestBody()
        objBody.MerchantNumber = MerchantNumber
        objBody.UserName = UserName
        objBody.Password = Password
        objBody.TransArr = TransArray
        Dim objRequest As New AshraitService.DepositTransactionsRequest(objBody)
        Dim rBody As New AshraitService.DepositTransactionsResponseBody()
        Dim objResponse As New AshraitService.DepositTransactionsResponse(rBody)
        Dim abr As New AshraitService.ABSRequestSoapClient
        Try
            DllLog("Calling function DepositTransactionsEx")
            objResponse = abr.DepositTransactions(objRequest)
            If objResponse.Body.DepositTransactionsResult = 0 Then
                Return 0
            Else
                Return objResponse.Body.DepositTransactionsResult
            End If
        Catch ex As Exception
            DllLog("ERR Exception while calling WS function DepositTransactionsEx")
            DllLog(ex.Message)
            Return Modules.ErrorCodes.ErrException
        End Try
    End Function


    Public Function DepositTransactionsEx(ByRef referenceNumber As Integer, ByRef totalDebit As Integer, ByRef totalCredit As Integer, ByRef totalNumber As Integer) As Integer
        Dim retval As Integer = -1

        ' With nothing queued, it returns 0 without contacting the service and leaves the four
        ' ByRef totals untouched. A zero result alone therefore does not prove the totals were
        ' filled.
        If TransArray.Count = 0 Then
            DllLog("No Transactions To Broadcast")
            Return 0
        End If

        DllLog("Arguments for function DepositTransactionsEx")
        For Each item As String In TransArray
            DllLog("Transaction: " & item)
        Next

        Dim objBody As New AshraitService.DepositTransactionsExRequestBody()
        objBody.MerchantNumber = MerchantNumber
        objBody.UserName = UserName
        objBody.Password = Password
        objBody.TransArr = TransArray
        Dim objRequest As New AshraitService.DepositTransactionsExRequest(objBody)
        Dim rBody As New AshraitService.DepositTransactionsExResponseBody()
        Dim objResponse As New AshraitService.DepositTransactionsExResponse(rBody)
        Dim abr As New AshraitService.ABSRequestSoapClient
        Try
            DllLog("Calling function DepositTransactionsEx")
            objResponse = abr.DepositTransactionsEx(objRequest)
            retval = objResponse.Body.DepositTransactionsExResult
            If retval = 0 Then
                referenceNumber = objResponse.Body.ReferenceNumber
                totalDebit = objResponse.Body.TotalDebit
                totalCredit = objResponse.Body.TotalCredit
                totalNumber = objResponse.Body.TotalNumber
                DllLog("DepositTransactionsEx() return result: " & retval)
                DllLog("Reference Number = " & objResponse.Body.ReferenceNumber)
                DllLog("TotalDebit = " & objResponse.Body.TotalDebit)
                DllLog("totalCredit = " & objResponse.Body.TotalCredit)
                DllLog("totalNumber = " & objResponse.Body.TotalNumber)
                ' The queue is emptied only after an accepted deposit. A rejected deposit or an
                ' exception keeps the records for another attempt, and a success does not send
                ' them twice.
                TransArray.Clear()
                Return 0
            Else
                Return objResponse.Body.DepositTransactionsExResult
            End If
        Catch ex As Exception
            DllLog("ERR Exception while calling WS function DepositTransactionsEx")
            DllLog(ex.Message)
            Return Modules.ErrorCodes.ErrException
        End Try
    End Function

End Class
End Namespace
