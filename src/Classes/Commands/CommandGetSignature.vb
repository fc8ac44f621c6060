' Defines four signature commands. Each one copies fields from the inherited CFunctionInput into a
' Request, logs and shows the request XML, sends it through a RequestTreatment and parses the
' reply. Execute uses the deal passed to it, while ExecuteXml sends raw XML through the class's
' own _deal. On both paths the reply goes into ResponseXML, ParseResponseXml runs, XmlParse runs
' only if that returned 0, and a nonzero transaction code is returned ahead of the parse code. The
' classes differ only in which Request fields they fill.
Imports SmartRetailTester.Interfaces
Imports SmartRetailTester.Classes.XML
Imports CaspitPayment
Imports UtilsLib

Namespace Classes.Commands
    ''' <summary>
    ''' Copies BlockNumber and BlockSize from the function input, so each Execute asks for the block
    ''' that the input names.
    ''' </summary>
    Public Class GetSignatureFile
        Inherits CXmlCommand
        Implements ICommand

        ''' <summary>
        ''' Refreshed from the inherited FunctionInput right after CommandInit on every Execute.
        ''' </summary>
        Private _pFunctionInput As CFunctionInput
        ''' <summary>
        ''' Only ExecuteXml sends through _deal; Execute sends through the deal its caller passes
        ''' in.
        ''' </summary>
        Private ReadOnly _deal As New RequestTreatment
        Private _input As New Request
        Private ReadOnly _output As New GlobalObject

        Public Sub New()
            ' Execute calls CommandInit again, this time with the caller's deal in place of _deal.
            CommandInit(_deal, _input)
        End Sub

        ''' <summary>
        ''' Returns ErrException on every call; the request XML comes from Request.GetXml instead.
        ''' </summary>
        Public Overrides Function BuildRequestXml() As Integer
            Return Modules.ErrorCodes.ErrException
        End Function

        Public Function IsSupported() As Boolean Implements ICommand.IsSupported
            Return True
        End Function

        Public Function Execute(ByRef deal As CaspitPayment.RequestTreatment) As Integer Implements ICommand.Execute
            Dim i As Integer = 0
            CommandInit(deal, _input)
            _pFunctionInput = FunctionInput

            _input.BlockNumber = _pFunctionInput.BlockNumber
            _input.BlockSize = _pFunctionInput.BlockSize

            ' TermNo is sent empty by all four commands.
            _input.TermNo = ""
            _input.RequestId = _pFunctionInput.RequestId

            Opener.ClearOutputFields()
            ' The request is logged and shown before the send, so it appears in build-only mode
            ' too.
            Opener.AddToLog(GetXml, True)

            Try
                ' In build-only mode this returns 0 from inside the Try, before any send, and
                ' skips ResponseXML and parsing.
                If _pFunctionInput.IsBuildXmlOnly Then Return 0

                i = deal.PerformingTransactionObj(_input, _output)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ' _output is a field kept across calls, so after a throwing call ResponseXML takes
            ' whatever _output still holds.
            ResponseXML = _output.Xml

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            ' XmlParse runs only when ParseResponseXml returned 0, and a nonzero code from the
            ' transaction comes back ahead of either step's code.
            If iParse = 0 Then iParse = XmlParse()
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return (i)
        End Function

        Public Function ExecuteXml(ByVal xml As String) As Integer Implements ICommand.ExecuteXml
            Dim i As Integer
            Dim strRes As String = ""

            Try
                If _input Is Nothing Then _input = New Request()
                ' The caller's XML goes unchanged to this command's own _deal. The reply comes
                ' back in strRes, which stays empty if the call throws, and parsing still runs on
                ' it.
                i = _deal.PerformingTransactionXml(xml, strRes)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ResponseXML = strRes

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return i
        End Function

        ''' <summary>
        ''' Also writes the XML into the opener's request box, so each Execute refreshes what the
        ''' screen shows.
        ''' </summary>
        Public Function GetXml() As String Implements ICommand.GetXml
            Dim strXml As String = _input.GetXml()
            Opener.txtRequestXML.Text = strXml
            Return strXml
        End Function


    End Class
    ''' <summary>
    ''' Sends BlockNumber and BlockSize as 0, together with the JPEG and signature file names taken
    ''' from the input.
    ''' </summary>
    Public Class GetSignatureFileToOneBlock
        Inherits CXmlCommand
        Implements ICommand

        Private _pFunctionInput As CFunctionInput
        Private ReadOnly _deal As New RequestTreatment
        Private _input As New Request
        Private ReadOnly _output As New GlobalObject

        Public Sub New()
            CommandInit(_deal, _input)
        End Sub

        Public Overrides Function BuildRequestXml() As Integer
            Return Modules.ErrorCodes.ErrException
        End Function

        Public Function IsSupported() As Boolean Implements ICommand.IsSupported
            Return True
        End Function

        Public Function Execute(ByRef deal As CaspitPayment.RequestTreatment) As Integer Implements ICommand.Execute
            Dim i As Integer = 0
            ' i keeps the transaction result and iParse the parse result. A nonzero code from
            ' PerformingTransactionObj, or 20023 if the call throws, is returned ahead of the parse
            ' result.
            Dim iParse As Integer = 0
            CommandInit(deal, _input)
            _pFunctionInput = FunctionInput

            _input.BlockNumber = 0
            _input.BlockSize = 0

            _input.TermNo = ""
            _input.RequestId = _pFunctionInput.RequestId
            ' The file names are copied as given; they are not checked here.
            _input.FullJpegFileName = _pFunctionInput.FullJpegFileName
            _input.FullSigFileName = _pFunctionInput.FullSigFileName

            Opener.ClearOutputFields()
            Opener.AddToLog(GetXml, True)

            Try
                If _pFunctionInput.IsBuildXmlOnly Then Return 0

                i = deal.PerformingTransactionObj(_input, _output)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ResponseXML = _output.Xml

            '*************** Parse Response *************
            iParse = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            '*************** Parse Response *************
            If Not i = 0 Then Return i
            Return (iParse)
        End Function

        Public Function ExecuteXml(ByVal xml As String) As Integer Implements ICommand.ExecuteXml
            Dim i As Integer
            Dim strRes As String = ""

            Try
                If _input Is Nothing Then _input = New Request()
                ' Same raw path as in GetSignatureFile: the string goes to _deal unchanged and the
                ' reply is parsed whatever i holds.
                i = _deal.PerformingTransactionXml(xml, strRes)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ResponseXML = strRes

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return i
        End Function

        Public Function GetXml() As String Implements ICommand.GetXml
            Dim strXml As String = _input.GetXml()
            Opener.txtRequestXML.Text = strXml
            Return strXml
        End Function


    End Class
    ''' <summary>
    ''' Sends no block fields or file names. Instead it passes the three timeouts, two display lines
    ''' and three button values from the input.
    ''' </summary>
    Public Class PerformingSignature
        Inherits CXmlCommand
        Implements ICommand

        Private _pFunctionInput As CFunctionInput
        Private ReadOnly _deal As New RequestTreatment
        Private _input As New Request
        Private ReadOnly _output As New GlobalObject

        Public Sub New()
            CommandInit(_deal, _input)
        End Sub

        Public Overrides Function BuildRequestXml() As Integer
            Return Modules.ErrorCodes.ErrException
        End Function

        Public Function IsSupported() As Boolean Implements ICommand.IsSupported
            Return True
        End Function

        Public Function Execute(ByRef deal As CaspitPayment.RequestTreatment) As Integer Implements ICommand.Execute
            CommandInit(deal, _input)
            _pFunctionInput = FunctionInput

            ' CStr turns each timeout into text; for example, 30 becomes "30".
            _input.TotalTimeout = CStr(_pFunctionInput.TotalTimeout)
            _input.FirstTouchTimeout = CStr(_pFunctionInput.FirstTouchTimeout)
            _input.RaiseTimeout = CStr(_pFunctionInput.RaiseTimeout)
            _input.DisplayLine01 = _pFunctionInput.DisplayLine01
            _input.DisplayLine02 = _pFunctionInput.DisplayLine02
            _input.ClearButton = _pFunctionInput.ClearButton
            _input.CancelButton = _pFunctionInput.CancelButton
            _input.ApproveButton = _pFunctionInput.ApproveButton
            _input.RequestId = _pFunctionInput.RequestId
            _input.TermNo = ""

            Opener.ClearOutputFields()
            Opener.AddToLog(GetXml, True)

            Dim i As Integer
            Try
                ' Build-only mode returns 0 before i is set, and the request stays logged.
                If _pFunctionInput.IsBuildXmlOnly Then Return 0

                i = deal.PerformingTransactionObj(_input, _output)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ResponseXML = _output.Xml

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            ' If i is 0 and iParse is 3, the result is 3; if i is 5 and iParse is 3, the result is
            ' 5.
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return (i)
        End Function

        Public Function ExecuteXml(ByVal xml As String) As Integer Implements ICommand.ExecuteXml
            Dim i As Integer
            Dim strRes As String = ""

            Try
                If _input Is Nothing Then _input = New Request()
                i = _deal.PerformingTransactionXml(xml, strRes)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ResponseXML = strRes

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return i
        End Function

        Public Function GetXml() As String Implements ICommand.GetXml
            Dim strXml As String = _input.GetXml()
            Opener.txtRequestXML.Text = strXml
            Return strXml
        End Function


    End Class
    ''' <summary>
    ''' Sends the timeout, display and button fields of PerformingSignature plus the two file names,
    ''' and does not set the block fields.
    ''' </summary>
    Public Class PerformingAndMakeSignature
        Inherits CXmlCommand
        Implements ICommand

        Private _pFunctionInput As CFunctionInput
        Private ReadOnly _deal As New RequestTreatment
        Private _input As New Request
        Private ReadOnly _output As New GlobalObject

        Public Sub New()
            CommandInit(_deal, _input)
        End Sub

        Public Overrides Function BuildRequestXml() As Integer
            Return Modules.ErrorCodes.ErrException
        End Function

        Public Function IsSupported() As Boolean Implements ICommand.IsSupported
            Return True
        End Function

        Public Function Execute(ByRef deal As CaspitPayment.RequestTreatment) As Integer Implements ICommand.Execute
            CommandInit(deal, _input)
            _pFunctionInput = FunctionInput

            _input.TotalTimeout = CStr(_pFunctionInput.TotalTimeout)
            _input.FirstTouchTimeout = CStr(_pFunctionInput.FirstTouchTimeout)
            _input.RaiseTimeout = CStr(_pFunctionInput.RaiseTimeout)
            _input.DisplayLine01 = _pFunctionInput.DisplayLine01
            _input.DisplayLine02 = _pFunctionInput.DisplayLine02
            _input.ClearButton = _pFunctionInput.ClearButton
            _input.CancelButton = _pFunctionInput.CancelButton
            _input.ApproveButton = _pFunctionInput.ApproveButton
            _input.FullJpegFileName = _pFunctionInput.FullJpegFileName
            _input.FullSigFileName = _pFunctionInput.FullSigFileName
            _input.RequestId = _pFunctionInput.RequestId
            _input.TermNo = ""

            Opener.ClearOutputFields()
            Opener.AddToLog(GetXml, True)

            Dim i As Integer
            Try
                If _pFunctionInput.IsBuildXmlOnly Then Return 0

                i = deal.PerformingTransactionObj(_input, _output)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ' The reply is taken from _output and parsed even when the send threw, because the
            ' Catch only sets i.
            ResponseXML = _output.Xml

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return (i)
        End Function

        Public Function ExecuteXml(ByVal xml As String) As Integer Implements ICommand.ExecuteXml
            Dim i As Integer
            Dim strRes As String = ""

            Try
                If _input Is Nothing Then _input = New Request()
                ' Raw XML goes through this command's own _deal and not through the deal that
                ' Execute receives.
                i = _deal.PerformingTransactionXml(xml, strRes)
            Catch ex As Exception
                Opener.AddToLog(ex.Message, True)
                i = Modules.ErrorCodes.ErrCaspitPaymentDllCalling
            End Try

            ResponseXML = strRes

            '*************** Parse Response *************
            Dim iParse As Integer = ParseResponseXml()
            If iParse = 0 Then iParse = XmlParse()
            If i = 0 Then i = iParse
            '*************** Parse Response *************

            Return i
        End Function

        ''' <summary>
        ''' Also writes the XML into the opener's request box, so the screen shows the Request built
        ''' by the last Execute.
        ''' </summary>
        Public Function GetXml() As String Implements ICommand.GetXml
            Dim strXml As String = _input.GetXml()
            Opener.txtRequestXML.Text = strXml
            Return strXml
        End Function


    End Class
End Namespace
