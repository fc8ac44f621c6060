' Parses one fixed-width INT_OT record held as a string and shows its fields as rows in a WinForms
' ListView. ParseINT_OTAndAddToListView is the entry point: it clears the view, stores it, resets
' the row counter and runs ParseINT_OT to slice the record into the string properties. Only when
' parsing succeeds does it run AddAllINT_OTToListView, which writes one row per property through
' AddFieldToListView, keyed by the shared ListViewFieldIndex counter. The optional section after
' the "@@@" marker fills the token, contactless, signature and ID properties, which the
' description functions then read.
Namespace Classes
Public Class CIntOt

    ''' <summary>
    ''' Marker that opens the optional tagged section; tag parsing begins right after its three
    ''' characters.
    ''' </summary>
    Private Const EXTRA_INFO_STRING As String = "@@@"

    ''' <summary>
    ''' Set by the constructor and read by ParseINT_OT; every other string property is derived from
    ''' it and stays unset until a parse runs.
    ''' </summary>
    Public Property RawINT_OT As String
    Public Property Status As String
    Public Property DisplayOrder As String
    Public Property PAN As String
    Public Property Brand As String
    Public Property Solek As String
    Public Property ServiceCode As String
    Public Property J As String
    Public Property ExpirationDate As String
    Public Property IDResponse As String
    Public Property CVVResponse As String
    Public Property Amount As String
    Public Property AddOnData As String
    Public Property StarAmount As String
    Public Property CreditCompanyCode As String
    Public Property TransactionType As String
    Public Property CreditTerms As String
    Public Property UCAF As String
    Public Property CurrencyCode As String
    Public Property TransactionCode As String
    Public Property ClubCode As String
    Public Property CallReason As String
    Public Property AuthorizationSource As String
    Public Property AuthorizationNumber As String
    Public Property FirstPayment As String
    Public Property OtherInstallmentsAmount As String
    Public Property NoPayments As String
    Public Property BatchNumber As String
    Public Property ECRNumber As String
    Public Property TransactionSequence As String
    Public Property CardName As String
    Public Property ForeignCard As String
    Public Property UserData As String
    Public Property ContactlessInfo As String
    Public Property SignatureCaptureInfo As String
    Public Property TokenInfo As String
    Public Property CustomerIDNumber As String

    ''' <summary>
    ''' Row counter and ListView item key: AddFieldToListView increments it before each add, so
    ''' after the reset to 0 the first row gets key "1".
    ''' </summary>
    Public Property ListViewFieldIndex As Integer

    ''' <summary>
    ''' Target view for AddFieldToListView; it is assigned in ParseINT_OTAndAddToListView before any
    ''' row is added.
    ''' </summary>
    Public Property ListViewINT_OT As ListView

    Public Sub New(ByVal sRawINT_OT As String)
        RawINT_OT = sRawINT_OT
    End Sub

    ''' <summary>
    ''' Returns 0 on success or the parse error code. Because the view is cleared first, a failed
    ''' parse leaves the list empty rather than showing rows from an earlier record.
    ''' </summary>
    Public Function ParseINT_OTAndAddToListView(ByVal lvIntOt As ListView) As Integer

        Dim iRes As Integer

        lvIntOt.Items.Clear()

        ' Resetting the counter along with Items.Clear keeps item keys unique, since rows are
        ' later looked up by key.
        ListViewFieldIndex = 0

        ListViewINT_OT = lvIntOt

        iRes = ParseINT_OT()

        If iRes <> 0 Then Return iRes

        iRes = AddAllINT_OTToListView()

        Return iRes

    End Function

    ''' <summary>
    ''' Slices the fixed part by position, then reads the tagged section. It returns ErrIntOtParse
    ''' only when the fixed part fails, which happens when the record is shorter than 138 characters
    ''' (UserData ends at 119 + 19). Errors in the tagged section are swallowed and 0 is returned.
    ''' </summary>
    Private Function ParseINT_OT() As Integer

        Dim sParametersString As String
        Dim iExtraInfoOffset As Integer
        Dim iDataSize As Integer

        Try
            ' Offsets are contiguous, with each field starting where the previous one ends, e.g.
            ' Status 0-2, DisplayOrder 3, PAN 4-22, Brand 23. A throw partway leaves the earlier
            ' properties already set from this record.
            Status = RawINT_OT.Substring(0, 3)
            DisplayOrder = RawINT_OT.Substring(3, 1)
            PAN = RawINT_OT.Substring(4, 19)
            Brand = RawINT_OT.Substring(23, 1)
            Solek = RawINT_OT.Substring(24, 1)
            ServiceCode = RawINT_OT.Substring(25, 3)
            J = RawINT_OT.Substring(28, 1)
            ExpirationDate = RawINT_OT.Substring(29, 4)
            IDResponse = RawINT_OT.Substring(33, 1)
            CVVResponse = RawINT_OT.Substring(34, 1)
            Amount = RawINT_OT.Substring(35, 8)
            AddOnData = RawINT_OT.Substring(43, 8)
            StarAmount = RawINT_OT.Substring(51, 8)
            CreditCompanyCode = RawINT_OT.Substring(59, 1)
            TransactionType = RawINT_OT.Substring(60, 2)
            CreditTerms = RawINT_OT.Substring(62, 1)
            UCAF = RawINT_OT.Substring(63, 1)
            CurrencyCode = RawINT_OT.Substring(64, 1)
            TransactionCode = RawINT_OT.Substring(65, 2)
            ClubCode = RawINT_OT.Substring(67, 1)
            CallReason = RawINT_OT.Substring(68, 1)
            AuthorizationSource = RawINT_OT.Substring(69, 1)
            AuthorizationNumber = RawINT_OT.Substring(70, 7)
            FirstPayment = RawINT_OT.Substring(77, 8)
            OtherInstallmentsAmount = RawINT_OT.Substring(85, 8)
            NoPayments = RawINT_OT.Substring(93, 2)
            BatchNumber = RawINT_OT.Substring(95, 2)
            ECRNumber = RawINT_OT.Substring(97, 3)
            TransactionSequence = RawINT_OT.Substring(100, 3)
            CardName = RawINT_OT.Substring(103, 15)
            ForeignCard = RawINT_OT.Substring(118, 1)
            UserData = RawINT_OT.Substring(119, 19)

            ' These four are reset here, so a record without the "@@@" section leaves them empty.
            TokenInfo = String.Empty
            ContactlessInfo = String.Empty
            SignatureCaptureInfo = String.Empty
            CustomerIDNumber = String.Empty
           
        Catch ex As Exception
            Return Modules.ErrorCodes.ErrIntOtParse
        End Try

        Try

            ' IndexOf scans the whole record from position 0, so the first "@@@" found anywhere is
            ' taken as the section start.
            iExtraInfoOffset = RawINT_OT.IndexOf(EXTRA_INFO_STRING)

            ' No marker means no tagged section: the four reset properties stay empty and the
            ' parse counts as successful.
            If iExtraInfoOffset < 0 Then
                Return 0
            End If

            ' Tags must appear in the order T, C, S, I, each consuming its own characters before
            ' the next check, so a tag out of that order is not recognised. Example:
            ' "@@@T005ABCDEC1S0I123456789" gives TokenInfo "ABCDE", ContactlessInfo "C1",
            ' SignatureCaptureInfo "S0" and CustomerIDNumber "123456789".
            sParametersString = RawINT_OT.Substring(iExtraInfoOffset + EXTRA_INFO_STRING.Length)

            If sParametersString.Substring(0, 1) = "T" Then
                ' The three digits after T give the token length, e.g. "005" gives 5. A
                ' non-numeric value throws and ends tag parsing with the properties set so far.
                iDataSize = CInt(sParametersString.Substring(1, 3))
                TokenInfo = sParametersString.Substring(4, iDataSize)

                sParametersString = sParametersString.Substring(4 + iDataSize)
            End If

            ' If the token used up the rest of the string, Substring(0, 1) throws here. The empty
            ' Catch turns that, and any later failure, into a normal return of 0.
            If sParametersString.Substring(0, 1) = "C" Then
                ' The contactless and signature values keep their tag letter, two characters in
                ' all, which is the form the description functions match against.
                ContactlessInfo = sParametersString.Substring(0, 2)

                sParametersString = sParametersString.Substring(2)
            End If

            If sParametersString.Substring(0, 1) = "S" Then
                SignatureCaptureInfo = sParametersString.Substring(0, 2)

                sParametersString = sParametersString.Substring(2)
            End If

            If sParametersString.Substring(0, 1) = "I" Then
                ' Takes exactly nine characters after I; fewer throws, and CustomerIDNumber stays
                ' empty.
                CustomerIDNumber = sParametersString.Substring(1, 9)
            End If
        Catch ex As Exception

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Adds the rows in a fixed order, one per property, so after the counter reset, keys 1 to 36
    ''' map to the same fields on every call.
    ''' </summary>
    Private Function AddAllINT_OTToListView() As Integer

        ' A description function named without parentheses is called here, and the three-argument
        ' overload receives its returned string as the third column.
        AddFieldToListView("Status", Status, GetStatusDescription)
        AddFieldToListView("Display Order", DisplayOrder)
        AddFieldToListView("PAN", PAN)
        AddFieldToListView("Brand", Brand)
        AddFieldToListView("Solek", Solek, GetSolekDescription)
        AddFieldToListView("Service Code", ServiceCode)
        AddFieldToListView("J", J)
        AddFieldToListView("Expiration Date", ExpirationDate)
        AddFieldToListView("ID Response", IDResponse)
        AddFieldToListView("CVV Response", CVVResponse)
        AddFieldToListView("Amount", Amount)
        AddFieldToListView("Add On Data", AddOnData)
        AddFieldToListView("Star Amount", StarAmount)
        AddFieldToListView("Credit Company Code", CreditCompanyCode, GetCreditCompanyCodeDescription)
        AddFieldToListView("Transaction Type", TransactionType, GetTransactionTypeDescription)
        AddFieldToListView("Credit Terms", CreditTerms, GetCreditCompanyCodeDescription)
        AddFieldToListView("UCAF", UCAF)
        AddFieldToListView("Currency Code", CurrencyCode, GetCurrencyCodeDescription)
        AddFieldToListView("Transaction Code", TransactionCode, GetTransactionCodeDescription)
        AddFieldToListView("Club Code", ClubCode)
        AddFieldToListView("Call Reason", CallReason, GetCallReasonDescription)
        AddFieldToListView("Authorization Source", AuthorizationSource, GetAuthorizationSourceDescription)
        AddFieldToListView("Authorization Number", AuthorizationNumber)
        AddFieldToListView("First Installment Amount", FirstPayment)
        AddFieldToListView("Other Installments Amount", OtherInstallmentsAmount)
        AddFieldToListView("Number Of Installments", NoPayments)
        AddFieldToListView("Batch Number", BatchNumber)
        AddFieldToListView("ECR Number", ECRNumber)
        AddFieldToListView("Transaction Sequence", TransactionSequence)
        AddFieldToListView("Card Name", CardName)
        AddFieldToListView("Foreign Card", ForeignCard)
        AddFieldToListView("User Data", UserData)
        AddFieldToListView("Token", TokenInfo)

        AddFieldToListView("Contactless", ContactlessInfo, GetContactlessTagDescription)
        AddFieldToListView("Signature Capture Info", SignatureCaptureInfo, GetSignatureCaptureTagDescription)
        AddFieldToListView("ID Number", CustomerIDNumber)

        Return 0

    End Function

    ''' <summary>
    ''' Items.Add with a key creates the row, and Items.Item with the same key fetches it back to
    ''' add the value column; every row gets image index 0.
    ''' </summary>
    Private Function AddFieldToListView(ByVal sFieldName As String, ByVal sValue As String) As Integer

        ListViewFieldIndex += 1

        ListViewINT_OT.Items.Add(ListViewFieldIndex.ToString, sFieldName, 0)
        ListViewINT_OT.Items.Item(ListViewFieldIndex.ToString).SubItems.Add(sValue)

        Return 0

    End Function

    ''' <summary>
    ''' Calls the two-argument overload first, so the counter already points at the new row when the
    ''' description subitem is added.
    ''' </summary>
    Private Function AddFieldToListView(ByVal sFieldName As String, ByVal sValue As String, ByVal sDescription As String) As Integer

        AddFieldToListView(sFieldName, sValue)

        ListViewINT_OT.Items.Item(ListViewFieldIndex.ToString).SubItems.Add(sDescription)

        Return 0

    End Function

    ''' <summary>
    ''' Reads ContactlessInfo, so the result reflects the record only after ParseINT_OT. An empty
    ''' value, as when no C tag was parsed, maps to the same text as "C0".
    ''' </summary>
    Private Function GetContactlessTagDescription() As String

        Select Case ContactlessInfo
            Case String.Empty
                Return "Not contactless"
            Case "C0"
                Return "Not contactless"
            Case "C1"
                Return "Contactless transaction"
            Case Else
                Return "Invalid valud for contactless tag"
        End Select

    End Function

    ''' <summary>
    ''' An empty value means no S tag was parsed; any value other than S0 to S4 falls to the last
    ''' case.
    ''' </summary>
    Private Function GetSignatureCaptureTagDescription() As String

        Select Case SignatureCaptureInfo
            Case String.Empty
                Return "No configufation for signature capture"
            Case "S0"
                Return "Signature successful"
            Case "S1"
                Return "Signature Ok but not uploaded "
            Case "S2"
                Return "Customer aborted signature"
            Case "S3"
                Return "Timeout during signature capture"
            Case "S4"
                Return "No response from POS while waiting for signature"
            Case Else
                Return "Invalid value for signature capture tag"
        End Select

    End Function

    ''' <summary>
    ''' Returns an empty string, which leaves this row's description column blank; the other
    ''' functions below that return String.Empty do the same for their rows.
    ''' </summary>
    Private Function GetStatusDescription() As String

        Return String.Empty

    End Function

    Private Function GetSolekDescription() As String

        Return String.Empty

    End Function

    Private Function GetCreditCompanyCodeDescription() As String

        Return String.Empty

    End Function

    Private Function GetTransactionTypeDescription() As String

        Return String.Empty

    End Function

    Private Function GetCurrencyCodeDescription() As String

        Return String.Empty

    End Function

    Private Function GetTransactionCodeDescription() As String

        Return String.Empty

    End Function

    Private Function GetCallReasonDescription() As String

        Return String.Empty

    End Function

    Private Function GetAuthorizationSourceDescription() As String

        Return String.Empty

    End Function

End Class
End Namespace
