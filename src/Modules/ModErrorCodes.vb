' Defines fixed numeric error codes from 20001 to 20024, and gives each a message text through its
' Description attribute.
Imports System.ComponentModel

Namespace Modules
Module ModErrorCodes

#Region " Enum "

    ''' <summary>
    ''' Every value is set explicitly, so reordering or inserting members never shifts an existing
    ''' code. The underlying type is Integer by default.
    ''' </summary>
    Public Enum ErrorCodes
        <Description("QA.XML file doesn't exist")> ErrQaNotExist = 20001
        ''' <summary>
        ''' This member is out of numeric order: it takes 20024, one past the otherwise highest code
        ''' 20023. Any new code must avoid every value already used here.
        ''' </summary>
        <Description("Image file doesn't exist")> ErrImageFileDoesNotExist = 20024
        <Description("No image file selected")> ErrNoImageFileSelected = 20002
        <Description("Please define a Terminal ID in General Options")> ErrNoTerminalIdDefined = 20003
        <Description("Please define a timeout value in General Options")> ErrNoTimeoutDefined = 20004
        <Description("AshraitPCI.dll is missing")> ErrAshraitPciDllDoesntExist = 20005
        ''' <summary>
        ''' This generic code's message carries no detail of its own.
        ''' </summary>
        <Description("Exception")> ErrException = 20006
        <Description("Invalid serial port number")> ErrInvalidSerialPortNumber = 20007
        <Description("Invalid serial port class")> ErrInvalidSerialPortClass = 20008
        <Description("Invalid API command")> ErrInvalidApiCommand = 20009
        <Description("STATIS file not found")> ErrStatisFileNotFound = 20010
        <Description("TRAN file not found")> ErrTranFileNotFound = 20011
        <Description("Please enter name for STATIS file")> ErrMissingStatisFilename = 20012
        <Description("Please enter name fro TRAN file")> ErrMissingTranFilename = 20013
        ''' <summary>
        ''' Codes 20014 to 20018 form a run, one for each transport kind whose command can be
        ''' reported as unsupported.
        ''' </summary>
        <Description("Command Http is not Supported")> ErrHttpCommandNotSupported = 20014
        <Description("Command Usb is Not Supported")> ErrUsbCommandNotSupported = 20015
        <Description("Command Tcp is Not Supported")> ErrTcpCommandNotSupported = 20016
        <Description("Command WebSocket is Not Supported")> ErrWsCommandNotSupported = 20017
        <Description("Command Socket is Not Supported")> ErrSocketCommandNotSupported = 20018
        <Description("Socket Connection With received Data")> ErrSocketConnectionWithSendReceiveData = 20019
        <Description("Timeout Socket Connection")> ErrTimeoutSocketConnection = 20020
        <Description("INT_OT Not Valid Format")> ErrIntOtParse = 20021
        <Description("Xml Output Not Valid Format")> ErrXmlOutputParse = 20022
        <Description("CaspitPayment.Dll Calling")> ErrCaspitPaymentDllCalling = 20023
    End Enum

#End Region

End Module
End Namespace
