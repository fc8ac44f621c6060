' Declares the entry points of a native ANSI library that drives a payment terminal, either over a
' serial port (port number and speed code on every call) or over TCP (address and port). The class
' holds no state, and every member is a Shared declaration, so callers invoke it without an
' instance and each call goes straight to the native side. The Short result of each function is
' the native status code, returned unchanged. Strings marked VBByRefStr are passed by reference,
' so text the native side writes into them comes back in the caller's variable. Most strings
' travel with a separate Short length argument.
Imports System.Runtime.InteropServices

Namespace Classes
Public Class CAshraitPciDllWrapper

    ''' <summary>
    ''' Runs one payment. INT_IN is input with its length. INT_OT receives the result, and its
    ''' length is ByRef so the native side can report how much it wrote. The timeout and all lengths
    ''' are Short, so none can exceed 32767. The three extra-data strings each carry their own
    ''' length. Because SetLastError is True, Marshal.GetLastWin32Error can read the OS error code
    ''' set during the call.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitPaymentSync", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitPaymentSync(ByVal iSerialPortNumber As Short, _
                                            ByVal iSerialPortSpeedCode As Short, _
                                            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sINT_IN As String, _
                                            ByVal iLenINT_IN As Short, _
                                            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sINT_OT As String, _
                                            ByRef iLenINT_OT As Short, _
                                            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                            ByVal iLenTerminalId As Short, _
                                            ByVal iTimeoutInSeconds As Short, _
                                            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sExtraData1 As String, _
                                            ByVal iLenExtraData1 As Short, _
                                            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sExtraData2 As String, _
                                            ByVal iLenExtraData2 As Short, _
                                            <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sExtraData3 As String, _
                                            ByVal iLenExtraData3 As Short) As Short
    End Function

    ''' <summary>
    ''' Fetches two statistics strings, one for shekel totals and one for dollar totals. Both
    ''' lengths are ByRef, so the native side can return the actual length of each.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitShvaFullCommunication", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitShvaFullCommunication(ByVal iSerialPortNumber As Short, _
                                                       ByVal iSerialPortSpeedCode As Short, _
                                                       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                                       ByVal iLenTerminalId As Short, _
                                                       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sSTATIS_NIS As String, _
                                                       ByRef iLenSTATIS_NIS As Short, _
                                                       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sSTATIS_Dollar As String, _
                                                       ByRef iLenSTATIS_Dollar As Short) As Short
    End Function

    ''' <summary>
    ''' Takes only the port settings and the terminal id, so the outcome is carried by the return
    ''' code alone.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitCheckPOSConnection", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitCheckPOSConnection(ByVal iSerialPortNumber As Short, _
                                                    ByVal iSerialPortSpeedCode As Short, _
                                                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                                    ByVal iLenTerminalId As Short) As Short
    End Function

    ''' <summary>
    ''' The batch number is ByRef, so the native side can hand a value back in it. The reference
    ''' string and the full file path each travel with their own length.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitFetchTranFile", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitFetchTranFile(ByVal iSerialPortNumber As Short, _
                                               ByVal iSerialPortSpeedCode As Short, _
                                               <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                               ByVal iLenTerminalId As Short, _
                                               ByRef iBatchNumber As Short, _
                                               <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sAsmachtaShva As String, _
                                               ByVal iLenAsmachtaShva As Short, _
                                               <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sFullFilePath As String, _
                                               ByVal iLenFullFilePath As Short) As Short
    End Function

    ''' <summary>
    ''' The byte array is marshalled as a pointer to its contents for the length of the call. Its
    ''' length is an Integer rather than a Short, so images larger than 32767 bytes can be
    ''' described.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitPrintBMP", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitPrintBMP(ByVal iSerialPortNumber As Short, _
                                          ByVal iSerialPortSpeedCode As Short, _
                                          <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                          ByVal iLenTerminalId As Short, _
                                          ByVal bmpBuffer As Byte(), _
                                          ByVal iLenBMPBuffer As Integer) As Short
    End Function

    ''' <summary>
    ''' Takes no image data, only the port settings and the terminal id.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitPrintLastBMP", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitPrintLastBMP(ByVal iSerialPortNumber As Short, _
                                              ByVal iSerialPortSpeedCode As Short, _
                                              <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                              ByVal iLenTerminalId As Short) As Short
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitCheckPrinterStatus", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitCheckPrinterStatus(ByVal iSerialPortNumber As Short, _
                                                    ByVal iSerialPortSpeedCode As Short, _
                                                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sTerminalId As String, _
                                                    ByVal iLenTerminalId As Short) As Short
    End Function

    ''' <summary>
    ''' Exchanges XML text through the serial port. Unlike the record-based calls, no length
    ''' argument accompanies either string.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitPerformCommand", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitPerformCommand(ByVal iSerialPortNumber As Short, _
                                                ByVal iSerialPortSpeedCode As Short, _
                                                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sInXML As String, _
                                                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sOutXML As String) As Short
    End Function

    ''' <summary>
    ''' Replaces the serial port number and speed code with an IP address string and an Integer
    ''' port. This lets ports above 32767, for example 50000, be passed, which a Short could not
    ''' hold.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("AshraitPCI.dll", _
    CharSet:=CharSet.Ansi, _
    EntryPoint:="CaspitPerformCommandTCP", ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function CaspitPerformCommandTCP(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef sIpAddress As String, _
                                                   ByVal iTcpPortNumber As Integer, _
                                                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sInXML As String, _
                                                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef sOutXML As String) As Short
    End Function

End Class
End Namespace
