' Sends a request through a CaspitPayment RequestTreatment and parses the XML reply. Execute fills
' a Request from Globals.FunctionInput, logs its XML and runs the transaction unless only the XML
' is wanted. It then passes the output XML to ParseResponseXml and XmlParse, and ExecuteXml
' follows the same steps for a raw XML string. BuildRequestXml always returns ErrException, so the
' request XML comes from GetXml, which also shows it in the opener's request text box.
Namespace Classes.Commands

Public Class DeleteSignatureFile
    Inherits XML.CXmlCommand
    Implements Interfaces.ICommand

    Private _pFunctionInput As CFunctionInput

    Private ReadOnly _deal As CaspitPayment.RequestTreatment = New CaspitPayment.RequestTreatment()
    Private _input As CaspitPayment.Request = New CaspitPayment.Request()

    Private ReadOnly _output As CaspitPayment.GlobalObject = New CaspitPayment.GlobalObject()
    Public Overrides Function BuildRequestXml() As Integer
        Return Modules.ErrorCodes.ErrException
    End Function

    Public Sub New()
        Globals.CommandInit(_deal, _input)
    End Sub

    Public Function IsSupported() As Boolean _
        Implements Interfaces.ICommand.IsSupported

        Return True

    End Function

    Public Function Execute(ByRef deal As CaspitPayment.RequestTreatment) As Integer _
        Implements Interfaces.ICommand.Execute

        ' Initialises with the caller's deal, and that same deal runs the transaction; _deal is
        ' used only by ExecuteXml.
        Globals.CommandInit(deal, _input)

        _pFunctionInput = Globals.FunctionInput

        _input.RequestId = _pFunctionInput.RequestId
        _input.TermNo = ""

        Globals.Opener.ClearOutputFields()

        Globals.Opener.AddToLog(GetXml, True)

        Dim res As Integer

        Try
            ' The Return inside Try exits before the transaction and skips the response parsing,
            ' so ResponseXML keeps its previous value.
            If _pFunctionInput.IsBuildXmlOnly Then Return 0

            res = deal.PerformingTransactionObj(_input, _output)
        Catch ex As Exception
            Globals.Opener.AddToLog(ex.Message, True)
            res = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
        End Try


        ' Also reached after an exception, so a failed call still parses whatever _output holds.
        ResponseXML = _output.Xml

        ' XmlParse runs only when ParseResponseXml returns 0. A nonzero code from the transaction
        ' comes back ahead of either step's code.
        Dim parseRes As Integer = ParseResponseXml()

        If parseRes = 0 Then
            parseRes = XmlParse()
        End If

        If res = 0 Then
            res = parseRes
        End If

        Return res

    End Function

    Public Function ExecuteXml(xml As String) As Integer _
        Implements Interfaces.ICommand.ExecuteXml

        Dim Response As String = ""
        Dim iRet As Integer

        Try
            If _input Is Nothing Then
                _input = New CaspitPayment.Request()
            End If

            iRet = _deal.PerformingTransactionXml(xml, Response)
        Catch ex As Exception
            Globals.Opener.AddToLog(ex.Message, True)
            iRet = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
        End Try

        ResponseXML = Response

        Dim parseRet As Integer = ParseResponseXml()

        If parseRet = 0 Then
            parseRet = XmlParse()
        End If

        If iRet = 0 Then
            iRet = parseRet
        End If

        Return iRet

    End Function

    Public Function GetXml() As String _
        Implements Interfaces.ICommand.GetXml

        GetXml = _input.GetXml

        Globals.Opener.txtRequestXML.Text = GetXml
    End Function

End Class
End Namespace
