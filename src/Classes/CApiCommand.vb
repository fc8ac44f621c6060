Namespace Classes
''' <summary>
''' Holds a single ICommand reference in PclCommand and keeps no other state.
''' </summary>
Public Class CApiCommand

    ''' <summary>
    ''' Read-write, so callers may assign the command after using any constructor overload.
    ''' </summary>
    Public Property PclCommand() As Interfaces.ICommand
    ''' <summary>
    ''' Only this constructor sets PclCommand; the other overloads leave it Nothing.
    ''' </summary>
    Public Sub New(ByVal pPclCommand As Interfaces.ICommand)
        PclCommand = pPclCommand

    End Sub

    ''' <summary>
    ''' None of the three arguments are stored in any member.
    ''' </summary>
    Public Sub New(ByVal pNativeCommand As Interfaces.ICommand, ByVal pXmlCommand As Interfaces.ICommand, _
                   ByVal pHttpCommand As Interfaces.ICommand)

    End Sub

    ''' <summary>
    ''' Adds a fourth argument to the three-argument overload; none of the four arguments are kept
    ''' either.
    ''' </summary>
    Public Sub New(ByVal pNativeCommand As Interfaces.ICommand, ByVal pXmlCommand As Interfaces.ICommand, _
                   ByVal pHttpCommand As Interfaces.ICommand, ByVal pWsCommand As Interfaces.ICommand)
    End Sub

End Class
End Namespace
