'******************************************
'This module is part of SmartRetailTester Library.
'It provides the following Classes:
'   cStatisFile
'   cStatisRecord
'******************************************

'******************************************
'This class represents TR10 STATIS file.
'It contains a collection of  cStatisRecord records, each record representing one batch.
'
'It contains ListViewSTATIS instance in order to populate the UI view 
'******************************************
Public Class cStatisFile
    Public Property FullFilePath As String
    Private Property ListViewSTATIS As ListView


    Public Function ParseStatisFile() As Integer
        'Open STATIS
        'Check if file exists
        If (Not My.Computer.FileSystem.FileExists(FullFilePath)) Then
            'No STATIS file exists
            Return Modules.ErrorCodes.ErrStatisFileNotFound
        End If

        'File exists
        Dim streamToRead As System.IO.FileStream = Nothing
        Dim streamReader As System.IO.StreamReader = Nothing

        Dim iIndex As Integer = 0
        Try
            streamToRead = New System.IO.FileStream(FullFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            streamReader = New System.IO.StreamReader(streamToRead)

            ' Each line becomes one record. iIndex starts at 1 and becomes the list view item key,
            ' so it is unique within one file.
            Do While (streamReader.Peek <> -1)
                iIndex = iIndex + 1
                Dim sReadRow As String = streamReader.ReadLine()
                Dim StatisRecord As cStatisRecord = New cStatisRecord(sReadRow, iIndex)

                Dim iRetCode As Integer = StatisRecord.ParseStatisRecordAndAddToListView(ListViewSTATIS)
                ' The first record that returns non-zero stops reading. Rows already added stay in
                ' the list view, and Finally still closes the file.
                If (iRetCode <> 0) Then
                    Return iRetCode
                End If
            Loop
        Catch ex1 As IO.FileNotFoundException
            'this exception is thrown if streamReader is called and there is no file
            Return Modules.ErrorCodes.ErrStatisFileNotFound
        Catch ex2 As IO.DirectoryNotFoundException
            'this exception is thrown if folder was not found
            Return Modules.ErrorCodes.ErrStatisFileNotFound
        Catch ex3 As IO.IOException
            'this exception is thrown if path was invalid
            Return Modules.ErrorCodes.ErrException
        Catch ex4 As Exception
            'thrown for extremelly rare and unexpected exceptions
            Return Modules.ErrorCodes.ErrException

        Finally
            'evntually close the reader or stream
            If streamReader IsNot Nothing Then
                ' Closing the reader also closes the FileStream it wraps, so the stream is closed
                ' directly only when the reader was never created.
                streamReader.Close()
            ElseIf streamToRead IsNot Nothing Then
                streamToRead.Close()
            End If
        End Try

        Return 0
    End Function

    Public Sub New(ByVal sFullFilePath As String, ByVal lvSTATIS As ListView)
        'Initializes the file
        Me.FullFilePath = sFullFilePath
        Me.ListViewSTATIS = lvSTATIS
    End Sub
End Class

'******************************************
'This class represents TR10 STATIS record.
'It contains a collection of  cTotalTran records, each record represents one credit company:
'   TotalAll
'   TotalIsracard
'   TotalCAL
'   TotalDiners
'   TotalAMEX
'   TotalLeumiCard

'It contains the following fields parsed from the STATIS file:
'   Index                   _   4   fields index number. Not a real field, used internally in my program
'   DateTimeStamp           _   14  date and time (DDMMYYYYHHMMSS)
'   Asmachta                _   8   Message Accounting Number
'   BatchNumber             _   2   Batch number for companies other than AMEX and Diners
'   DateOfFirstTransaction  _   6   Second wrapper time
'   BackupFilename          _   12  Backup file name with trailing spaces (TR90615C.001)
'   DollarRecord                    Flag '1'- statis dollar record, ' '- statis shekel record
'   Totals
'      
'******************************************
Public Class cStatisRecord
    Public Property RawStatisRecord As String
    Public Property Index As Integer
    Public Property DateTimeStamp As String
    Public Property Asmachta As String
    Public Property BatchNumber As String
    Public Property DateOfFirstTransaction As String
    Public Property BackupFilename As String
    ''' <summary>
    ''' Parsing only ever sets this to True, so each record is parsed from a fresh instance.
    ''' </summary>
    Public Property IsDollarRecord As Boolean = False
    Public Property Filler As String

    ''' <summary>
    ''' The six totals objects are created with the record and never replaced; parsing writes into
    ''' them.
    ''' </summary>
    Private ReadOnly _mCTotalAll As New cTotalTran
    Private ReadOnly _mCTotalIsracard As New cTotalTran
    Private ReadOnly _mCTotalCal As New cTotalTran
    Private ReadOnly _mCTotalDiners As New cTotalTran
    Private ReadOnly _mCTotalAmex As New cTotalTran
    Private ReadOnly _mCTotalLeumiCard As New cTotalTran

    Public ReadOnly Property TotalAll As cTotalTran
        Get
            Return _mCTotalAll
        End Get
    End Property

    Public ReadOnly Property TotalIsracard As cTotalTran
        Get
            Return _mCTotalIsracard
        End Get
    End Property

    Public ReadOnly Property TotalCAL As cTotalTran
        Get
            Return _mCTotalCal
        End Get
    End Property

    Public ReadOnly Property TotalDiners As cTotalTran
        Get
            Return _mCTotalDiners
        End Get
    End Property

    Public ReadOnly Property TotalAMEX As cTotalTran
        Get
            Return _mCTotalAmex
        End Get
    End Property

    Public ReadOnly Property TotalLeumiCard As cTotalTran
        Get
            Return _mCTotalLeumiCard
        End Get
    End Property

    ''' <summary>
    ''' Only stores the raw row; the fields stay Nothing until ParseStatisRecord runs.
    ''' </summary>
    Public Sub New(ByVal sRawStatisRecord As String, ByVal iIndex As Integer)
        Index = iIndex
        RawStatisRecord = sRawStatisRecord
    End Sub

    Public Function ParseStatisRecordAndAddToListView(ByVal lvSTATIS As ListView) As Integer
        'Parses the record fields and adds the corresponding items to the list view.
        'This function also initializes the totals fields
        Dim iRetCode As Integer = ParseStatisRecord
        If iRetCode = 0 Then
            iRetCode = AddStatisRecordToListView(lvSTATIS)
        End If

        Return iRetCode
    End Function

    ''' <summary>
    ''' Fixed-width layout: offsets 0 to 81 hold the header fields, then six 36-character total
    ''' blocks start at 82. A row therefore needs at least 82 + 6 × 36 = 298 characters, or
    ''' Substring throws and the read of the file ends.
    ''' </summary>
    Public Function ParseStatisRecord() As Integer
        'This function parse the raw STATIS record and sets the proper field values
        DateTimeStamp = RawStatisRecord.Substring(0, 14).Trim
        Asmachta = RawStatisRecord.Substring(14, 8).Trim
        BatchNumber = RawStatisRecord.Substring(22, 2).Trim
        DateOfFirstTransaction = RawStatisRecord.Substring(24, 6).Trim
        BackupFilename = RawStatisRecord.Substring(30, 12).Trim
        ' The flag is read untrimmed. Only "1" marks a dollar record; any other character, a space
        ' included, leaves it as shekel.
        Dim sDollarOrNis As String = RawStatisRecord.Substring(42, 1)
        If sDollarOrNis = "1" Then
            'Dollar
            IsDollarRecord = True
        End If
        Filler = RawStatisRecord.Substring(43, 39).Trim


        'Total All
        TotalAll.RawTotalTran = RawStatisRecord.Substring(82, 36)
        TotalAll.ParseTotalData()

        'Total Isracard
        TotalIsracard.RawTotalTran = RawStatisRecord.Substring(118, 36)
        TotalIsracard.ParseTotalData()

        'Total CAL
        TotalCAL.RawTotalTran = RawStatisRecord.Substring(154, 36)
        TotalCAL.ParseTotalData()

        'Total DINERS
        TotalDiners.RawTotalTran = RawStatisRecord.Substring(190, 36)
        TotalDiners.ParseTotalData()

        'Total AMEX
        TotalAMEX.RawTotalTran = RawStatisRecord.Substring(226, 36)
        TotalAMEX.ParseTotalData()

        'Total LeumiCard
        TotalLeumiCard.RawTotalTran = RawStatisRecord.Substring(262, 36)
        TotalLeumiCard.ParseTotalData()

        Return 0
    End Function

    Public Function AddStatisRecordToListView(ByVal lvSTATIS As ListView) As Integer
        'Adds the statis record fields to the list view.
        'First adds record as a separate item assosiated with the record index
        'Then adds the record fields as sub items to the record item
        'Then adds the statis record totals to the list view.
        lvSTATIS.Items.Add(Index.ToString, Index.ToString, 0)
        ' Sub items are added in column order: seven header fields, then four per company. That
        ' makes 1 + 7 + 6 × 4 = 32 columns, and moving one shifts every column after it.
        lvSTATIS.Items(Index.ToString).SubItems.Add(DateTimeStamp)
        lvSTATIS.Items(Index.ToString).SubItems.Add(Asmachta)
        lvSTATIS.Items(Index.ToString).SubItems.Add(BatchNumber)
        lvSTATIS.Items(Index.ToString).SubItems.Add(DateOfFirstTransaction)
        lvSTATIS.Items(Index.ToString).SubItems.Add(BackupFilename)
        Dim sDollar As String
        If (IsDollarRecord) Then
            sDollar = "USD"
        Else
            sDollar = "NIS"
        End If
        lvSTATIS.Items(Index.ToString).SubItems.Add(sDollar)
        lvSTATIS.Items(Index.ToString).SubItems.Add(Filler)

        'Sum up total records
        AddStatisTotalRecordToListView(TotalAll, lvSTATIS)
        AddStatisTotalRecordToListView(TotalIsracard, lvSTATIS)
        AddStatisTotalRecordToListView(TotalCAL, lvSTATIS)
        AddStatisTotalRecordToListView(TotalDiners, lvSTATIS)
        AddStatisTotalRecordToListView(TotalAMEX, lvSTATIS)
        AddStatisTotalRecordToListView(TotalLeumiCard, lvSTATIS)

        Return 0
    End Function

    ''' <summary>
    ''' Adds four columns per company: regular count, regular amount, refund count, refund amount.
    ''' </summary>
    Private Function AddStatisTotalRecordToListView(ByVal pTotalRecord As cTotalTran, ByVal lvSTATIS As ListView) As Integer
        'Adds the statis record totals to the list view.
        lvSTATIS.Items(Index.ToString).SubItems.Add(CStr(pTotalRecord.TotalRegularTranCount))
        lvSTATIS.Items(Index.ToString).SubItems.Add(CStr(pTotalRecord.TotalRegularTranAmount))
        lvSTATIS.Items(Index.ToString).SubItems.Add(CStr(pTotalRecord.TotalRefundTranCount))
        lvSTATIS.Items(Index.ToString).SubItems.Add(CStr(pTotalRecord.TotalRefundTranAmount))

        Return 0
    End Function
End Class
