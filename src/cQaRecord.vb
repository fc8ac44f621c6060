'******************************************
'This class represents one QA test record.
'It is read from the QA XML element and added to the QA grid view
'******************************************
Public Class cQaRecord
    'Variables use internally
    Private ReadOnly _sQaRow As String
    Private ReadOnly _iIndex As Integer

    Public Property RawQaRecord As XElement
    Public Property Index As String
    Public Property Description As String
    Public Property QaTest As String

    Private ReadOnly m_cTotalAll As New cTotalTran
    Public ReadOnly Property TotalAll() As cTotalTran
        Get
            Return m_cTotalAll
        End Get
    End Property

    ''' <summary>
    ''' This constructor leaves RawQaRecord as Nothing, so ParseQaRecord on such an instance throws.
    ''' Only the XElement constructor prepares a record for parsing.
    ''' </summary>
    Public Sub New(ByVal sQaRow As String, ByVal iIndex As Integer)
        'Initialize the memberts
        _sQaRow = sQaRow
        _iIndex = iIndex
    End Sub

    Public Sub New(ByVal xeltRawQaRecord As XElement, ByVal sIndex As String)
        'Initialize the memberts
        Me.Index = sIndex
        Me.RawQaRecord = xeltRawQaRecord
    End Sub

    Public Function ParseQaRecordAndAddToListView(ByVal lvQa As DataGridView) As Integer
        'Parses the record fields and adds the corresponding items to the list view.
        'This function also initializes the totals fields
        Dim iRetCode As Integer = ParseQaRecord()
        If iRetCode = 0 Then
            iRetCode = AddQaRecordToListView(lvQa)
        End If

        Return iRetCode
    End Function

    'function ParseQaRecord
    'This function parses 1 QA msg row.
    Public Function ParseQaRecord() As Integer
        ' Element returns Nothing for a missing child, so an element without Description or
        ' Request throws NullReferenceException here.
        Description = RawQaRecord.Element("Description").Value
        QaTest = RawQaRecord.Element("Request").Value
        Return 0
    End Function


    Public Function AddQaRecordToListView(ByVal lvQa As DataGridView) As Integer
        'Adds the quick access record fields to the list view.
        'First adds record as a separate item assosiated with the record index
        'Then adds the record fields as sub items to the record item

        'Index, Description
        ' The row gets its values before it joins the grid: Mono selects a row as it is added,
        ' and the selection handler reads the row's ID.
        Dim row As New DataGridViewRow()
        row.CreateCells(lvQa, Index, Description)
        lvQa.Rows.Add(row)

        ' Row 0 is reselected after every add, so the first row is the one selected once loading
        ' ends.
        lvQa.Rows(0).Selected = True

        Return 0
    End Function

    Private Function AddQaTotalRecordToListView(ByVal pTotalRecord As cTotalTran, ByVal lvQa As DataGridView) As Integer
        Return 0
    End Function
End Class
