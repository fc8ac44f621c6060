' Reads and edits an XML file of test records, each a Test element found by its ID child. Each
' method reloads the whole document from FullFilePath, so no parsed data is kept between calls.
' The two edit methods change the first matching Test and save the whole document back.
' ParseQaFile passes each Test to cQaRecord, which fills the grid given to the two-argument
' constructor; the one-argument constructor leaves that grid unset.
Imports System.Xml
Imports System.Xml.Linq
Imports UtilsLib
Imports UtilsLib.UtilsL

Public Class cQaFile
    Public Property FullFilePath As String

    ''' <summary>
    ''' Grid that ParseQaFile hands to each record; it stays Nothing when the object is built with
    ''' the one-argument constructor.
    ''' </summary>
    Private Property ListViewQa As DataGridView


    ''' <summary>
    ''' Returns ErrQaNotExist only when the file is missing; otherwise it returns 0. Load sits outside
    ''' the Try, so malformed XML throws to the caller. Any record error is swallowed, and the
    ''' records added before it stay in the grid.
    ''' </summary>
    Public Function ParseQaFile() As Integer
        If Not My.Computer.FileSystem.FileExists(FullFilePath) Then
            Return Modules.ErrorCodes.ErrQaNotExist
        End If

        Dim xmlData As XDocument = XDocument.Load(FullFilePath)

        Try
            For Each xeltTest As XElement In xmlData.Descendants("Test")
                Dim CurrentQaRecord As cQaRecord = New cQaRecord(xeltTest, xeltTest.Element("ID").Value)
                CurrentQaRecord.ParseQaRecordAndAddToListView(ListViewQa)
            Next

        Catch ex As IO.FileNotFoundException
        Catch ex As IO.DirectoryNotFoundException
        Catch ex As IO.IOException
        Catch ex As Exception
        Finally
        End Try
        Return 0
    End Function

    Public Sub New(ByVal sQaFileName As String, ByVal lvQa As DataGridView)
        FullFilePath = sQaFileName
        ListViewQa = lvQa
    End Sub

    Public Sub New(ByVal sQaFileName As String)
        FullFilePath = sQaFileName
    End Sub


    ''' <summary>
    ''' Returns the first matching Test's Request element as XML text, or "Id not Found" when no ID
    ''' matches. A Test without ID, or a match without Request, makes the code throw, and the
    ''' exception text is returned as the answer. Load sits outside the Try, so a missing file or
    ''' malformed XML throws to the caller.
    ''' </summary>
    Public Function GetTestRequestXml(ByVal id As String) As String

        Dim xmlData As XDocument = XDocument.Load(FullFilePath)
        Dim Answer As String = "Id not Found"
        Try
            For Each xeltTest As XElement In xmlData.Descendants("Test")
                If (id = xeltTest.Element("ID").Value) Then
                    Answer = xeltTest.Element("Request").ToString()
                    Exit For
                End If
            Next

        Catch ex As IO.FileNotFoundException
            Answer = ex.ToString()
        Catch ex As IO.DirectoryNotFoundException
            Answer = ex.ToString()
        Catch ex As IO.IOException
            Answer = ex.ToString()
        Catch ex As Exception
            Answer = ex.ToString()
        End Try

        Return Answer
    End Function

    ''' <summary>
    ''' Returns 0 also when no ID matches. The change is written back to FullFilePath.
    ''' </summary>
    Public Function DeleteRequestXml(ByVal id As String) As Integer

        Dim xmlData As XDocument = XDocument.Load(FullFilePath)
        Dim iRes As Integer = 0
        Try
            For Each xeltTest As XElement In xmlData.Descendants("Test")
                If (id = xeltTest.Element("ID").Value) Then
                    xeltTest.Remove()

                    xmlData.Save(FullFilePath)
                    ' Leaving the loop right after Remove and Save stops iteration past the
                    ' detached element, and later Tests with the same ID are kept.
                    Exit For
                End If
            Next

        Catch ex As IO.FileNotFoundException
            iRes = 1
        Catch ex As IO.DirectoryNotFoundException
            iRes = 1
        Catch ex As IO.IOException
            iRes = 1
        Catch ex As Exception
            iRes = 1
        End Try

        Return iRes
    End Function

    ''' <summary>
    ''' Sets the Description of the first Test whose ID matches, then saves. Returns 0 also when no
    ''' ID matches, and 1 for any exception in the loop, such as a match with no Description child
    ''' or a failed save. Load is outside the Try, so a missing file still throws.
    ''' </summary>
    Public Function RenameRequestXmlDecsription(ByVal id As String, ByVal description As String) As Integer


        Dim xmlData As XDocument = XDocument.Load(FullFilePath)
        Dim iRes As Integer = 0
        Try
            For Each xeltTest As XElement In xmlData.Descendants("Test")
                If (id = xeltTest.Element("ID").Value) Then
                    xeltTest.Element("Description").SetValue(description)
                    xmlData.Save(FullFilePath)
                    Exit For
                End If
            Next

        Catch ex As IO.FileNotFoundException
            iRes = 1
        Catch ex As IO.DirectoryNotFoundException
            iRes = 1
        Catch ex As IO.IOException
            iRes = 1
        Catch ex As Exception
            iRes = 1
        End Try

        Return iRes
    End Function
End Class
