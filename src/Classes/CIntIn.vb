' Holds one transaction request and serializes it into the INT_IN tag string that is sent to the
' terminal. ClearFields resets the fields, the caller sets the properties, and then BuildINT_IN or
' BuildINT_INWithTrack2 joins the tag builders in a fixed order. The first tag is B with the card
' number in BuildINT_IN, or A with Track2 in BuildINT_INWithTrack2. Optional tags drop out when
' their field is empty or not positive. C, D and J are always written.
Namespace Classes
Public Class CIntIn
#Region "  Attributes"
    Public Property Amount As Integer
    Public Property StarsAmount As Integer
    Public Property TransactionType As CEnums.TransactionTypes
    Public Property CreditTerm As CEnums.EnuCreditTerms
    Public Property CurrencyCode As CEnums.EnuCurrencyCode
    Public Property TransactionCode As CEnums.Enu_PanEntryMode_EntryMode
    Public Property AuthorizationNumber As String
    Public Property NoPayments As Integer
    Public Property FirstPayment As Integer
    Public Property NotFirstPayment As Integer
    Public Property ECRNumber As Integer
    Public Property J As CEnums.EnuJCodes
    Public Property AddOnData As String
    Public Property UserData As String
    Public Property CardNumber As String
    Public Property TerminalId As String
    Public Property INT_IN As String
    Public Property Track2 As String
    Public Property ID As Integer
#End Region
#Region "  Methods"
    ''' <summary>
    ''' TerminalId and ID are left unchanged. The string fields are set to empty because the tag
    ''' builders call Trim or Length on them.
    ''' </summary>
    Public Sub ClearFields()
        Amount = 0
        StarsAmount = 0
        TransactionType = CEnums.TransactionTypes.Debit
        CreditTerm = CEnums.EnuCreditTerms.CreditTermUnknown
        CurrencyCode = CEnums.EnuCurrencyCode.CurrencyCodeNIS
        TransactionCode = CEnums.Enu_PanEntryMode_EntryMode.PinPad
        AuthorizationNumber = String.Empty
        NoPayments = 0
        FirstPayment = 0
        NotFirstPayment = 0
        ECRNumber = 0
        J = CEnums.EnuJCodes.JUnknown
        AddOnData = String.Empty
        UserData = String.Empty
        CardNumber = String.Empty
        INT_IN = String.Empty
        Track2 = String.Empty
    End Sub
    Public Function BuildINT_IN() As Integer
        ' Tag order is fixed, and the result is stored in INT_IN rather than returned. The return
        ' value is always 0.
        INT_IN = BuildBTag() & BuildCTag() & BuildDTag() & BuildETag() & BuildInstallmentTags() & BuildITag() & BuildJTag() & BuildZTag() & BuildSTag() & BuildXTag() & BuildYTag()
        Return 0
    End Function
    Public Function BuildINT_INWithTrack2() As Integer
        INT_IN = BuildATag() & BuildCTag() & BuildDTag() & BuildETag() & BuildInstallmentTags() & BuildITag() & BuildJTag() & BuildZTag() & BuildSTag() & BuildXTag() & BuildYTag()
        Return 0
    End Function

    Private Function BuildBTag() As String
        Dim sRet As String
        If CardNumber.Trim = String.Empty Then
            Return String.Empty
        End If
        sRet = Modules.TAG_INT_IN_CARD_NUMBER & CardNumber
        Return sRet
    End Function

    Private Function BuildATag() As String
        Dim sRet As String
        If Track2.Trim = String.Empty Then
            Return String.Empty
        End If
        sRet = "A" & Track2
        Return sRet
    End Function

    Private Function BuildCTag() As String
        Dim sRet As String
        sRet = Modules.TAG_INT_IN_AMOUNT & Amount.ToString
        ' For example, with Amount 1000 and StarsAmount 50 this gives the amount tag followed by
        ' "1000*50".
        If StarsAmount > 0 Then
            sRet &= "*" & StarsAmount.ToString
        End If
        Return sRet
    End Function

    Private Function BuildDTag() As String
        Dim sRet As String
        Dim iTransactionCode As Integer
        Dim iCurrencyCode As Integer
        Dim iCreditTerm As Integer
        Dim iTransactionType As Integer
        ' The D tag packs four enum values into fixed-width digits. With underlying values 1, 2, 3
        ' and 4 the result is "D012304". Single-digit fields get longer if a value is above 9.
        sRet = "D"
        iTransactionType = Convert.ToInt32(TransactionType)
        sRet &= iTransactionType.ToString("00")
        iCreditTerm = Convert.ToInt32(CreditTerm)
        sRet &= iCreditTerm.ToString("0")
        iCurrencyCode = Convert.ToInt32(CurrencyCode)
        sRet &= iCurrencyCode.ToString("0")
        iTransactionCode = Convert.ToInt32(TransactionCode)
        sRet &= iTransactionCode.ToString("00")
        Return sRet
    End Function

    Private Function BuildETag() As String
        Dim sRet As String
        If AuthorizationNumber.Length = 0 Then Return ""
        sRet = "E" & AuthorizationNumber
        Return sRet
    End Function

    Private Function BuildInstallmentTags() As String
        Dim sRet As String
        If NoPayments > 0 Then
            ' For example, 3 payments with a first payment of 400 and later payments of 300 give
            ' "F400G300H3". FirstPayment and NotFirstPayment are sent only when NoPayments is
            ' positive.
            sRet = "F" & FirstPayment & "G" & NotFirstPayment & "H" & NoPayments
        Else
            sRet = ""
        End If
        Return sRet
    End Function

    Private Function BuildITag() As String
        Dim sRet As String
        If (ECRNumber <= 0) Then
            sRet = ""
        Else
            ' ECRNumber 7 becomes "I007". Values above 999 keep all their digits.
            sRet = "I" & ECRNumber.ToString("000")
        End If
        Return sRet
    End Function

    Private Function BuildJTag() As String
        Dim sRet As String
        Dim iJ As Integer
        iJ = Convert.ToInt32(J)
        ' The J tag is always present, and JUnknown is sent as its numeric value.
        sRet = "J" & iJ.ToString("0")
        Return sRet
    End Function

    Private Function BuildZTag() As String
        Dim sRet As String
        If AddOnData.Length = 0 Then Return ""
        sRet = "Z" & AddOnData
        Return sRet
    End Function

    Private Function BuildXTag() As String
        Dim sRet As String
        If UserData.Length = 0 Then Return ""
        sRet = "X" & UserData
        Return sRet
    End Function

    Private Function BuildSTag() As String
        Dim sRet As String
        If TerminalId.Length = 0 Then Return ""
        ' The Length check uses the untrimmed TerminalId, so a value of only spaces still produces
        ' a bare "S".
        sRet = "S" & TerminalId.Trim
        Return sRet
    End Function

    Private Function BuildYTag() As String
        Dim iParsedId As Integer
        If Integer.TryParse(ID, iParsedId) Then
            ' A positive ID is padded to nine digits, for example 42 becomes "Y000000042". Zero or
            ' a negative ID leaves the tag out.
            Return IIf(ID > 0, "Y" & ID.ToString.PadLeft(9, "0"c), String.Empty)
        Else
            Return String.Empty
        End If
    End Function
#End Region
End Class
End Namespace
