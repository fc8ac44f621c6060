''' <summary>
''' The transaction-parser job and the rules of the field interpreters it shows.
''' </summary>
Public Class ParserTests
    ' MTI 0210 with fields 4, 37, 38, 39, 59, 60 ("10100000000000000000"), 61, 90 and 104.
    Const Record = "AhCQAAAADgAAOAAAAEABAAAAAAAAASUAMTIzNDU2Nzg5MDEyQUIxMjM0MDAAJQACAgYlAxIUMBUAASMAIBAQAAAAAAAAAAAAFqABAaECEQGiAQKjAQCkAQMAUKEIEjRWeJASNFaiAyUDEqMDFDAVpAYAAAABJQClBgAAAAElAKYDEjRWpwEFqAEAqQECAIV7InRlcm1pbmFsSWQiOiIwODgxMjM0IiwidHJhblR5cGUiOiJzYWxlIiwiY2FyZEJyYW5kIjoiVmlzYSIsImV4cGlyYXRpb25EYXRlIjoiMjcxMiJ9"

    Private Shared Sub Click(name As String)
        ' Searching nested controls finds the button wherever it sits. Indexing (0) throws if no
        ' control has that name.
        CType(MainWindow.Form.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub ClipboardRecordIsListedAndAFieldInterpretedAndCopied()
        Dim f = MainWindow.Form
        f.MyTabControl.SelectedTab = f.TabTRANParser
        Clipboard.SetText(Record)
        Click("ButtonAddTranFromClipboard")
        ' Selecting the last item shows the record that was just added in the grid.
        f.listBoxBase64.SelectedIndex = f.listBoxBase64.Items.Count - 1
        Dim grid = f.DataGridView1
        ' The grid starts with rows 0 and 1, then the fields named in the record's comment, in
        ' ascending order.
        Assert.Equal({0, 1, 4, 37, 38, 39, 59, 60, 61, 90, 104}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("No").Value)))
        Dim format = f.GetType().GetMethod("DataGridView1_CellFormatting", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Calls the private CellFormatting handler on column 2 of each row with a fresh style and
        ' collects the rows turned Aqua. Rows 0 and 2, for fields 0 and 4, stay untinted.
        Dim tinted = Enumerable.Range(0, grid.RowCount).Where(Function(i)
                                                                  Dim e = New DataGridViewCellFormattingEventArgs(2, i, Nothing, GetType(String), New DataGridViewCellStyle())
                                                                  format.Invoke(f, {grid, e})
                                                                  Return e.CellStyle.BackColor = Drawing.Color.Aqua
                                                              End Function)
        Assert.Equal({1, 3, 4, 5, 6, 7, 8, 9, 10}, tinted)
        ' Row 7 is field 60. Selecting its value cell fills listBoxInterpretation, and the grid
        ' must not scroll sideways.
        grid.CurrentCell = grid(2, 7)
        Assert.Equal(0, grid.HorizontalScrollingOffset)
        Dim shown = CType(f.Controls.Find("listBoxInterpretation", True)(0), ListBox).Items.Cast(Of String)
        ' The first line repeats the field 60 value given in the record's comment.
        Assert.Equal({"10100000000000000000", "", "", "Reason 1", "Reason 3", ""}, shown)
        Click("buttonCopyToClipboard")
        ' Clipboard line endings are changed to vbLf before the text is compared with the list
        ' joined by vbLf.
        Assert.Equal(String.Join(vbLf, shown), Clipboard.GetText().Replace(vbCrLf, vbLf))
    End Sub

    <Fact>
    Public Sub InterpretersReadTheirFields()
        ' BitMap1 outputs the map, then the 1-based position of each set bit. 8000000000000001 has
        ' only its first and last of 64 bits set, so it lists 1 and 64.
        Assert.Equal("8000000000000001" & vbLf & "1" & vbLf & "64" & vbLf, New BitMap1("8000000000000001").Parsing.Replace(vbCrLf, vbLf))
        ' Base turns each pair of hex digits into one character, so four digits give two
        ' characters.
        Assert.Equal("0A", New Base("3041").Parsing)
        ' Each Contains checks one decoded position, so the order of the output lines is not
        ' tested.
        Dim specs = New MessageSpecs("0080106X").Parsing
        Assert.Contains("Brand - 8 - Maestro", specs)
        Assert.Contains("Solek - 1 - Isracard", specs)
        Assert.Contains("Manpik - 6 - Leumicard", specs)
        Assert.Contains("UID - X", specs)
        Dim pos = New PosData("A00100A1021001").Parsing
        Assert.Contains("0 - עסקה שאינה בשירות עצמי", pos)
        Assert.Contains("EMV לא תקין", pos)
        Assert.Contains("CTLS EMV תקין", pos)
        ' OriginalData reads tag, length and value, with the length counting two hex digits per
        ' unit. In "A1020A0BA2021234", A1 with length 02 takes 0A0B, and A2 is then found with
        ' 1234.
        Assert.Contains("A1 - originUID - 12345678901234567890123456789012", New OriginalData("A11012345678901234567890123456789012").Parsing)
        Assert.Contains("A2 - origin tran date - 1234", New OriginalData("A1020A0BA2021234").Parsing)
        ' With True as the second argument, the text is laid out as JSON with one member per line.
        ' The expected string fixes the exact spacing.
        Assert.Equal(vbLf & "{" & vbLf & """a"":" & vbTab & " ""1""," & vbLf & """expirationDate"":""2""," & vbLf & """n"":3" & vbLf & "}",
                     MainWindow.Form.ConvertHex2Ascii("7B2261223A2231222C2265787069726174696F6E44617465223A2232222C226E223A337D", True))
    End Sub

    <Fact>
    Public Sub StatisAndTranFilesReportAFailedRead()
        ' GetTempFileName creates the file, which is then filled with a single short line.
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "a row shorter than the layout")
        ' A row shorter than the layout must make the parse return ErrException rather than throw.
        Assert.Equal(CInt(Modules.ErrorCodes.ErrException), New cStatisFile(path, New ListView).ParseStatisFile())
        ' Holding the file open with FileShare.None makes it unreadable, and the tran parser must
        ' return the same code.
        Using IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Assert.Equal(CInt(Modules.ErrorCodes.ErrException), New cTranFile(path, New ListView).ParseTRANFile())
        End Using
        ' The delete comes after the Using block, once the lock is released.
        IO.File.Delete(path)
    End Sub
End Class
