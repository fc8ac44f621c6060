' Stand-in for the Cardo signature server (a server, reached by the payment library through a
' Windows client; not available): keeps each signature it accepts and answers its transaction id.
Namespace CaspitPayment

    Friend Class SignatureServer
        Private Shared ReadOnly _accepted As New List(Of String)

        ''' <summary>
        ''' The new transaction id of an accepted signature; -3 (invalid parameter) for details that
        ''' are not 16 ';'-separated fields, -1 (generic error) for a vector that cannot be read.
        ''' </summary>
        Friend Shared Function CollectSignature(details As String, vector As String) As Integer
            If details.Split(";"c).Length <> 16 Then Return -3
            If RequestTreatment.ReadVector(vector) Is Nothing Then Return -1
            SyncLock _accepted
                _accepted.Add(details & vbLf & vector)
                Return _accepted.Count
            End SyncLock
        End Function
    End Class
End Namespace
