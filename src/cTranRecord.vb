' Represents one 148-character fixed-width transaction record. The constructor stores the raw text
' and its sequence number. ParseTranRecord slices the text into 31 trimmed string fields, and
' AddTranRecordToListView writes them as one list view row keyed by that number.
' ParseTranRecordAndAddToListView runs the two in that order, so a row is added only after a
' successful parse. Errors come back as integer codes rather than exceptions.
Imports SmartRetailTester.Modules.ModErrorCodes

Public Class cTranRecord

  ''' <summary>
  ''' Equals the end of the last field, UserData at 129 plus 19. cTranFile uses it to skip short
  ''' lines and to step between records on one line.
  ''' </summary>
  Public Const TRAN_RECORD_LENGTH = 148

  Property RawTranRecord As String
  ''' <summary>
  ''' A 1-based position assigned by the caller, used both as the row text and as the list view key.
  ''' </summary>
  Property Index As Integer
  Property ECRNumber As String
  Property TransactionSequence As String
  Property TransactionType As String
  Property TransactionCode As String
  Property StructureCode As String
  Property Amount As String
  Property StarAmount As String
  Property Currency As String
  Property CreditTerms As String
  Property ClubCode As String
  Property MarkForTrack2 As String
  Property Track2 As String
  Property CreditCompany As String
  Property DayInMonth As String
  Property TransactionTime As String
  Property PinKeyIn As String
  Property AuthorizationNumber As String
  Property AuthorizationCode As String
  Property RequestType As String
  Property PFSC As String
  Property Solek As String
  Property Brand As String
  Property ECI As String
  Property SapakimMutavim As String
  Property SapakMutavNumber As String
  Property FirstAmount As String
  Property NotFirstAmount As String
  Property NoPayments As String
  Property Filler As String
  Property AddOnData As String
  Property UserData As String


  ''' <summary>
  ''' Only stores the inputs; the parsed fields stay Nothing until ParseTranRecord runs.
  ''' </summary>
  Public Sub New(sRawTranRecord As String, iIndex As Integer)
    Me.RawTranRecord = sRawTranRecord
    Me.Index = iIndex
  End Sub

  ''' <summary>
  ''' Returns the parse code if it is nonzero, otherwise the add code, so 0 means both steps
  ''' succeeded.
  ''' </summary>
  Public Function ParseTranRecordAndAddToListView(lvTran As ListView)
    Dim iResult As Integer
    iResult = ParseTranRecord()
    If iResult = 0 Then
      iResult = AddTranRecordToListView(lvTran)
    End If
    Return iResult
  End Function

  ''' <summary>
  ''' Fields are contiguous, each starting where the previous one ends: Amount at 11 for 8, then
  ''' StarAmount at 19. Values are trimmed but not validated. A record shorter than 148 makes
  ''' Substring throw, so this returns ErrException and keeps the fields already read.
  ''' </summary>
  Public Function ParseTranRecord() As Integer
    Try
      ECRNumber = RawTranRecord.Substring(0, 3).Trim
      TransactionSequence = RawTranRecord.Substring(3, 3).Trim
      TransactionType = RawTranRecord.Substring(6, 2).Trim
      TransactionCode = RawTranRecord.Substring(8, 2).Trim
      StructureCode = RawTranRecord.Substring(10, 1).Trim
      Amount = RawTranRecord.Substring(11, 8).Trim
      StarAmount = RawTranRecord.Substring(19, 8).Trim
      Currency = RawTranRecord.Substring(27, 1).Trim
      CreditTerms = RawTranRecord.Substring(28, 1).Trim
      ClubCode = RawTranRecord.Substring(29, 1).Trim
      MarkForTrack2 = RawTranRecord.Substring(30, 1).Trim
      ' Track2 is the widest field, 37 characters from 31 to 67.
      Track2 = RawTranRecord.Substring(31, 37).Trim
      CreditCompany = RawTranRecord.Substring(68, 1).Trim
      DayInMonth = RawTranRecord.Substring(69, 2).Trim
      TransactionTime = RawTranRecord.Substring(71, 4).Trim
      PinKeyIn = RawTranRecord.Substring(75, 1).Trim
      AuthorizationNumber = RawTranRecord.Substring(76, 7).Trim
      AuthorizationCode = RawTranRecord.Substring(83, 1).Trim
      RequestType = RawTranRecord.Substring(84, 1).Trim
      PFSC = RawTranRecord.Substring(85, 1).Trim
      Solek = RawTranRecord.Substring(86, 1).Trim
      Brand = RawTranRecord.Substring(87, 1).Trim
      ECI = RawTranRecord.Substring(88, 1).Trim
      SapakimMutavim = RawTranRecord.Substring(89, 1).Trim
      SapakMutavNumber = RawTranRecord.Substring(90, 7).Trim
      FirstAmount = RawTranRecord.Substring(97, 8).Trim
      NotFirstAmount = RawTranRecord.Substring(105, 8).Trim
      NoPayments = RawTranRecord.Substring(113, 3).Trim
      Filler = RawTranRecord.Substring(116, 5).Trim
      AddOnData = RawTranRecord.Substring(121, 8).Trim
      ' UserData ends exactly at 148. Characters past that are ignored, which lets cTranFile pass
      ' the whole rest of a longer line.
      UserData = RawTranRecord.Substring(129, 19).Trim
    Catch ex As Exception
      'return error
      Return ErrorCodes.ErrException
    End Try
    Return 0
  End Function


  Public Function AddTranRecordToListView(lvTran As ListView)
    Try
      ' The key and the text are both the index, with image index 0. Each later line finds this
      ' row again by that key, so indices must be unique within the list; cTranFile keeps this
      ' true by clearing the list and counting from 1.
      lvTran.Items.Add(Index.ToString, Index.ToString, 0)
      ' The order of subitems defines the columns: position 0 is the index, then come the 31
      ' fields in record order, matching the numbered trailing comments.
      lvTran.Items(Index.ToString).SubItems.Add(ECRNumber) '1
      lvTran.Items(Index.ToString).SubItems.Add(TransactionSequence) '2
      lvTran.Items(Index.ToString).SubItems.Add(TransactionType) '3
      lvTran.Items(Index.ToString).SubItems.Add(TransactionCode) '4
      lvTran.Items(Index.ToString).SubItems.Add(StructureCode) '5
      lvTran.Items(Index.ToString).SubItems.Add(Amount) '6
      lvTran.Items(Index.ToString).SubItems.Add(StarAmount) '7
      lvTran.Items(Index.ToString).SubItems.Add(Currency) '8
      lvTran.Items(Index.ToString).SubItems.Add(CreditTerms) '9
      lvTran.Items(Index.ToString).SubItems.Add(ClubCode) '10
      lvTran.Items(Index.ToString).SubItems.Add(MarkForTrack2) '11
      lvTran.Items(Index.ToString).SubItems.Add(Track2) '12
      lvTran.Items(Index.ToString).SubItems.Add(CreditCompany) '13
      lvTran.Items(Index.ToString).SubItems.Add(DayInMonth) '14
      lvTran.Items(Index.ToString).SubItems.Add(TransactionTime) '15
      lvTran.Items(Index.ToString).SubItems.Add(PinKeyIn) '16
      lvTran.Items(Index.ToString).SubItems.Add(AuthorizationNumber) '17
      lvTran.Items(Index.ToString).SubItems.Add(AuthorizationCode) '18
      lvTran.Items(Index.ToString).SubItems.Add(RequestType) '19
      lvTran.Items(Index.ToString).SubItems.Add(PFSC) '20
      lvTran.Items(Index.ToString).SubItems.Add(Solek) '21
      lvTran.Items(Index.ToString).SubItems.Add(Brand) '22
      lvTran.Items(Index.ToString).SubItems.Add(ECI) '23
      lvTran.Items(Index.ToString).SubItems.Add(SapakimMutavim) '24
      lvTran.Items(Index.ToString).SubItems.Add(SapakMutavNumber) '25
      lvTran.Items(Index.ToString).SubItems.Add(FirstAmount) '26
      lvTran.Items(Index.ToString).SubItems.Add(NotFirstAmount) '27
      lvTran.Items(Index.ToString).SubItems.Add(NoPayments) '28
      lvTran.Items(Index.ToString).SubItems.Add(Filler) '29
      lvTran.Items(Index.ToString).SubItems.Add(AddOnData) '30
      lvTran.Items(Index.ToString).SubItems.Add(UserData) '31
    Catch ex As Exception
      ' A failure partway through leaves the subitems added so far on the row.
      Return ErrorCodes.ErrException
    End Try
    Return 0
  End Function

End Class
