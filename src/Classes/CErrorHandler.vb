' Maps numeric error codes to readable text and reports them to the user. Three code tables are
' read from text files in the tester data folder once, when the single shared instance is built.
' HandleError and GetResultDescription pick a table or the ErrorCodes enum from the range the code
' falls in. HandleError also appends the number and sends the message to a message box or to the
' Opener window.
Option Strict On
Option Explicit On
Imports System.IO
Imports UtilsLib
Imports SmartRetailTester.Common.mod_idleTimer
Imports SmartRetailTester.Modules.ModDeclares
Imports SmartRetailTester.Modules
Imports SmartRetailTester.Common

Namespace Classes
Public Class CErrorHandler

    ''' <summary>
    ''' Stays Nothing until the first GetInstance call creates the object and loads all three
    ''' tables.
    ''' </summary>
    Private Shared Property UniqueInstance As CErrorHandler = Nothing

    Private _mDictStatusCodes As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    Private _mDictAshStatusCodes As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    Private _mDictResultCodes As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)

    ''' <summary>
    ''' These properties return the live dictionaries, so changes a caller makes are seen by every
    ''' later lookup.
    ''' </summary>
    Public ReadOnly Property StatusCodesDictionary() As Dictionary(Of Integer, String)
        Get
            Return _mDictStatusCodes
        End Get
    End Property
    Public ReadOnly Property AshStatusCodesDictionary() As Dictionary(Of Integer, String)
        Get
            Return _mDictAshStatusCodes
        End Get
    End Property
    Public ReadOnly Property ResultCodesDictionary() As Dictionary(Of Integer, String)
        Get
            Return _mDictResultCodes
        End Get
    End Property

    ''' <summary>
    ''' Private, so GetInstance is the only way to get an instance. A table whose file fails to load
    ''' stays an empty dictionary.
    ''' </summary>
    Private Sub New()
        PopulateResultCodesDictionary()
        PopulateStatusCodesDictionary()
        PopulateAshStatusCodesDictionary()
    End Sub


    Public Shared Function GetInstance() As CErrorHandler
        If UniqueInstance Is Nothing Then
            UniqueInstance = New CErrorHandler
        End If
        Return UniqueInstance
    End Function

    ''' <summary>
    ''' Codes below 10000 go to the Ashrait tables, 10000 to 19999 go to the result code table, and
    ''' 20000 and above go to the ErrorCodes enum. For example, 15000 is looked up in the result
    ''' codes. Every branch returns 0 after showing the message.
    ''' </summary>
    Public Function HandleError(iErrorNumber As Integer) As Integer
        If iErrorNumber < 10000 Then
            Return HandleAshraitErrors(iErrorNumber)
        ElseIf iErrorNumber >= 10000 And iErrorNumber < 20000 Then
            Return HandleDllErrors(iErrorNumber)
        Else
            Return HandleTesterErrors(iErrorNumber)
        End If

    End Function

    ''' <summary>
    ''' Uses the same ranges as HandleError but only returns the text, with no error code suffix and
    ''' nothing shown to the user.
    ''' </summary>
    Public Function GetResultDescription(iErrorNumber As Integer) As String
        If iErrorNumber < 10000 Then
            Return GetAshraitDescription(iErrorNumber)
        ElseIf iErrorNumber >= 10000 And iErrorNumber < 20000 Then
            Return GetResultCodeDescription(iErrorNumber)
        Else

            Return EnumDescription.GetDescription(CType(iErrorNumber, Modules.ModErrorCodes.ErrorCodes))
        End If
    End Function

    Private Function HandleDllErrors(iErrorNumber As Integer) As Integer

        Dim sErrorDescription As String = ""
        sErrorDescription = GetResultCodeDescription(iErrorNumber)
        ' For code 10005 with no entry in the table, the message reads "No known description for
        ' Result Code (Error code 10005)".
        sErrorDescription &= " (Error code " & iErrorNumber.ToString & ")"

        ShowErrorHandler(sErrorDescription)
        Return 0
    End Function

    Private Function HandleTesterErrors(iErrorNumber As Integer) As Integer

        Dim sErrorDescription As String = ""
        sErrorDescription = EnumDescription.GetDescription(CType(iErrorNumber, Modules.ModErrorCodes.ErrorCodes))
        sErrorDescription &= " (Error code " & iErrorNumber.ToString & ")"

        ShowErrorHandler(sErrorDescription)
        Return 0
    End Function

    Private Function HandleAshraitErrors(iErrorNumber As Integer) As Integer

        Dim sErrorDescription As String = ""
        ' Codes up to 1000, negative codes included, use the AshStatus table. Codes from 1001 to
        ' 9999 use the STATUS table.
        If iErrorNumber <= 1000 Then
            sErrorDescription = GetAshStatusDescription(iErrorNumber)
        Else
            sErrorDescription = GetStatusDescription(iErrorNumber)
        End If
        sErrorDescription &= " (Error code " & iErrorNumber.ToString & ")"

        ShowErrorHandler(sErrorDescription)
        Return 0
    End Function

    ''' <summary>
    ''' Uses ContainsKey before indexing, so an unknown code gives fallback text instead of a
    ''' KeyNotFoundException.
    ''' </summary>
    Private Function GetResultCodeDescription(iErrorNumber As Integer) As String
        If ResultCodesDictionary.ContainsKey(iErrorNumber) Then
            Return ResultCodesDictionary(iErrorNumber)
        End If
        Return "No known description for Result Code"
    End Function
    Private Function GetAshStatusDescription(iErrorNumber As Integer) As String
        If AshStatusCodesDictionary.ContainsKey(iErrorNumber) Then
            Return AshStatusCodesDictionary(iErrorNumber)
        End If
        Return "No known description for AshStatus error"
    End Function
    Private Function GetStatusDescription(iErrorNumber As Integer) As String

        If StatusCodesDictionary.ContainsKey(iErrorNumber) Then
            Return StatusCodesDictionary(iErrorNumber)
        End If
        Return "No known description for STATUS error"
    End Function

    Public Function PopulateResultCodesDictionary() As Integer


        Try
            ' Each line is split on every "-", and only the first two pieces are kept. For
            ' example, "12 - Card - expired" becomes key 12 with the value "Card".
            _mDictResultCodes = File.ReadAllLines(UtilsL.ConfigIniValue(UtilsL.ConfigIniType.TesterData, "ResultCodesDescription.txt")).
                Where(Function(f) Not f.StartsWith("#") AndAlso f.Contains("-")).
                Select(Function(l) l.Split(New Char() {"-"c})).
                ToDictionary(Of Integer, String)(Function(s) Convert.ToInt32(s(0).Trim()), Function(s) s(1).Trim())
            ' Lines without a "-", blank ones included, are skipped. A non-numeric code or a repeated
            ' code throws before the assignment. The dictionary then stays empty and every lookup
            ' returns the fallback text.
            Return 0

        Catch ex As Exception

        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Reads its file with the same "-" format and the same skip and failure rules as the result
    ''' codes. The function returns 0 whether or not loading worked.
    ''' </summary>
    Public Function PopulateStatusCodesDictionary() As Integer
        Try
            _mDictStatusCodes = File.ReadAllLines(UtilsL.ConfigIniValue(UtilsL.ConfigIniType.TesterData, "StatusCodeDescription.txt")).
                Where(Function(f) Not f.StartsWith("#") AndAlso f.Contains("-")).
                Select(Function(l) l.Split(New Char() {"-"c})).
                ToDictionary(Of Integer, String)(Function(s) Convert.ToInt32(s(0).Trim()), Function(s) s(1).Trim())
            Return 0

        Catch ex As Exception

        End Try
        Return 0
    End Function

    Public Function PopulateAshStatusCodesDictionary() As Integer


        Try
            ' The file format differs from the other two: code and text are separated by "=", so
            ' lines without "=" are skipped.
            _mDictAshStatusCodes = File.ReadAllLines(UtilsL.ConfigIniValue(UtilsL.ConfigIniType.TesterData, "AshStatusCodeDescription.txt")).
                Where(Function(f) Not f.StartsWith("#") AndAlso f.Contains("=")).
                Select(Function(l) l.Split(New Char() {"="c})).
                ToDictionary(Of Integer, String)(Function(s) Convert.ToInt32(s(0).Trim()), Function(s) s(1).Trim())
            Return 0

        Catch ex As Exception

        Finally

        End Try
        Return 0
    End Function


    ''' <summary>
    ''' The AlertMessageBox general option picks a modal critical message box. Otherwise the text
    ''' goes to Opener.ShowErrorHandler.
    ''' </summary>
    Private Sub ShowErrorHandler(ByVal errorMessage As String)
        If RegistryManager.GeneralOptions.AlertMessageBox Then
            MsgBox(errorMessage, vbCritical, "Error")
        Else
            Opener.ShowErrorHandler(errorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 1000 boundary as HandleAshraitErrors, so both always pick the same table for a
    ''' given code.
    ''' </summary>
    Private Function GetAshraitDescription(iErrorNumber As Integer) As String


        Dim sErrorDescription As String = ""
        If iErrorNumber <= 1000 Then
            sErrorDescription = GetAshStatusDescription(iErrorNumber)
        Else
            sErrorDescription = GetStatusDescription(iErrorNumber)
        End If

        Return sErrorDescription
    End Function

End Class
End Namespace
