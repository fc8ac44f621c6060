''' <summary>
''' Loads a transaction file into a list view, one row per 148-character record. ParseTRANFile reads
''' the file line by line and cuts each line into consecutive records. It numbers them from 1 across
''' the whole file and hands each to cTranRecord, which parses it and adds its row. The first record
''' that fails stops the read. The path and the list view come from the constructor.
''' </summary>
Public Class cTranFile

  Private Property FullFilePath As String
  Private Property ListViewTRAN As ListView

  ''' <summary>
  ''' Returns ErrTranFileNotFound if the file is missing, ErrException if reading it fails, the first record's
  ''' error code, or 0. The list is cleared before reading.
  ''' </summary>
  Public Function ParseTRANFile() As Integer
    Dim fsTran As IO.FileStream = Nothing
    Dim srTran As IO.StreamReader = Nothing
    Dim iIndex As Integer = 0
    Dim iParseResult As Integer

    If Not My.Computer.FileSystem.FileExists(FullFilePath) Then
      Return Modules.ErrorCodes.ErrTranFileNotFound
    End If

    ListViewTRAN.Items.Clear()
    Try
      fsTran = New IO.FileStream(FullFilePath, IO.FileMode.Open, IO.FileAccess.Read)
      srTran = New IO.StreamReader(fsTran)
      Dim sTmpLine As String
      ' Peek returns -1 at end of stream, so this reads every line, including a last line with no
      ' line break.
      Do While srTran.Peek <> -1
        sTmpLine = srTran.ReadLine
        ' Lines shorter than one record, blank ones included, are skipped and do not advance the
        ' index.
        If (sTmpLine.Length < cTranRecord.TRAN_RECORD_LENGTH) Then
          Continue Do
        End If
        ' A line can hold several records back to back. For example, a 300-character line yields
        ' records at 0–147 and 148–295, and the 4 leftover characters are dropped because another
        ' pass needs at least 148.
        Do
          iIndex += 1
          Dim TranRecord As New cTranRecord(sTmpLine, iIndex)
          iParseResult = TranRecord.ParseTranRecordAndAddToListView(ListViewTRAN)
          If iParseResult <> 0 Then
            ' Rows already added stay in the list when a later record fails.
            Return iParseResult
          End If
          If sTmpLine.Length > cTranRecord.TRAN_RECORD_LENGTH Then
            sTmpLine = sTmpLine.Substring(cTranRecord.TRAN_RECORD_LENGTH)
          Else
            sTmpLine = String.Empty
          End If
        Loop While sTmpLine.Length >= cTranRecord.TRAN_RECORD_LENGTH

      Loop
    Catch ex As IO.FileNotFoundException
      Return Modules.ErrorCodes.ErrTranFileNotFound
    Catch ex As IO.DirectoryNotFoundException
      Return Modules.ErrorCodes.ErrTranFileNotFound
    Catch ex As IO.IOException
      Return Modules.ErrorCodes.ErrException
    Catch ex As Exception
      Return Modules.ErrorCodes.ErrException
    Finally
      ' Closing the reader also closes the stream it wraps, so the stream is closed directly only
      ' when the reader was never created.
      If srTran IsNot Nothing Then
        srTran.Close()
      ElseIf fsTran IsNot Nothing Then
        fsTran.Close()
      End If
    End Try
    Return 0
  End Function

  Public Sub New(sFullFilePath As String, lvTRAN As ListView)
    FullFilePath = sFullFilePath
    ListViewTRAN = lvTRAN
  End Sub


End Class
