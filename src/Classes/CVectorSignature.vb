' Converts a text file of signature vector data into a JPEG drawing. ConvertSignFileToJpegVb reads
' the whole file into VectorFileData. ParseVectorData then sets MaxX, MaxY and NumberOfPoints from
' the header and fills the points list. BuildBitmapFromVector strokes lines between consecutive
' points on a white MaxX by MaxY bitmap, which SaveAsJpeg writes to disk. Every step reports its
' outcome as an integer code, either Ok or one of the 210xx values below, rather than throwing,
' and each step runs only if the one before it returned Ok.
Namespace Classes
Public Class CVectorSignature
#Region "Constants"

   Public Const Ok As Integer = 0
   ''' <summary>
   ''' Error codes returned by the private steps and passed up unchanged through
   ''' ConvertSignFileToJpegVb.
   ''' </summary>
   Public Const ErrCantFindVectorSignatureFile As Integer = 21001
   Public Const ErrVectorDataIsEmpty As Integer = 21002
   Public Const ErrNoVectorPointsInVectorData As Integer = 21003
   Public Const ErrInvalidHeaderOfVectorData As Integer = 21004
   Public Const ErrMaximumXResolutionOfSignatureIsInvalid As Integer = 21005
   Public Const ErrMaximumYResolutionOfSignatureIsInvalid As Integer = 21006
   Public Const ErrInvalidNumberOfPointsInVectorDataHeader As Integer = 21007
   Public Const ErrExceptionWhileSavingJpegFile As Integer = 21008
   Public Const ErrInvalidPointInVectorData As Integer = 21009
   Public Const ErrExceptionWhileSavingSigFile As Integer = 21010
#End Region

#Region "Private Members"

   Private _mSJpegFilename As String
   ''' <summary>
   ''' Kept in file order, because BuildBitmapFromVector joins each entry to the next one.
   ''' </summary>
   Private ReadOnly _pointsList As List(Of cVectorPoint)

#End Region

#Region "Properties"

   Private Property VectorFilename As String
   Public Property JpegFilename As String
      Get
         Return _mSJpegFilename
      End Get
      Private Set(ByVal value As String)
         _mSJpegFilename = value
      End Set
   End Property
   Private ReadOnly Property Points As List(Of cVectorPoint)
      Get
         Return _pointsList
      End Get
   End Property
   Private Property MaxX As Integer
   Private Property MaxY As Integer
   ''' <summary>
   ''' Taken from the header as given and never compared with the points actually parsed;
   ''' FinalNumberOfPoints counts only the accepted points.
   ''' </summary>
   Public Property NumberOfPoints As Integer
   Public Property FinalNumberOfPoints As Integer

   Private Property VectorFileData As String

#End Region

#Region "Constructors"

   Public Sub New(ByVal sVectorFilename As String)
      _pointsList = New List(Of cVectorPoint)
      VectorFilename = sVectorFilename
   End Sub

   Public Sub New(ByVal sVectorFilename As String, ByVal sJpegFilename As String)
      Me.New(sVectorFilename)
      JpegFilename = sJpegFilename
   End Sub

#End Region

#Region "Private Methods"

   Private Function ParseVectorData() As Integer

      ' VectorFileData must already be loaded by LoadVectorFileToString, since Trim is called on
      ' it directly.
      If VectorFileData.Trim() = String.Empty Then
         Return ErrVectorDataIsEmpty
      End If

      ' "300,200,2;10,20,5,0;30,40,5,8" splits into three segments: the header and two points, so
      ' a length below 2 means only a header is present.
      Dim sPoints = Split(VectorFileData, ";")

      If sPoints.Length < 2 Then
         Return ErrNoVectorPointsInVectorData
      End If

      Dim header = Split(sPoints(0), ",")

      Dim res = ParseVectorDataHeader(header)

      If res <> Ok Then
         Return res
      End If

      FinalNumberOfPoints = 0
      For i = 1 To sPoints.Length - 1

         'parse each point and add it to the list

         Dim point = Split(sPoints(i), ",")

         ' Bad points are skipped silently, not reported. A trailing ";" yields an empty last
         ' segment, which fails this test.
         res = PointSanityTests(point)

         If res <> Ok Then
            Continue For
         End If

         Dim vectorPoint = New cVectorPoint


         Try
            ' ToUInt32 throws on text, negatives or overflow; the catch drops just that point and
            ' does not count it.
            vectorPoint.X = Convert.ToUInt32(point(0))
            vectorPoint.Y = Convert.ToUInt32(point(1))
            vectorPoint.Pressure = Convert.ToUInt32(point(2))
            vectorPoint.Time = Convert.ToUInt32(point(3))
         Catch ex As Exception
            Continue For
         End Try
         Points.Add(vectorPoint)
         FinalNumberOfPoints += 1
      Next

      Return Ok
   End Function

   Private Function PointSanityTests(ByVal point As String()) As Integer
      ' An upper bound below 3 means fewer than four fields, so "5,6,7" is rejected; any fields
      ' after the fourth are ignored.
      If point.GetUpperBound(0) < 3 Then
         Return ErrInvalidPointInVectorData
      End If

      Return Ok
   End Function

   Private Function ParseVectorDataHeader(ByVal header As String()) As Integer
      Try

         'header format is maximum x value, maximum y value, number of points
         If header.Length < 3 Then
            Return ErrInvalidHeaderOfVectorData
         End If

         ' Non-numeric text throws here and is reported by the catch as an invalid header. Fields
         ' are checked in order, so a bad MaxX returns before MaxY is read.
         MaxX = Convert.ToInt32(header(0))
         If MaxX <= 0 Then
            Return ErrMaximumXResolutionOfSignatureIsInvalid
         End If
         MaxY = Convert.ToInt32(header(1))
         If MaxY <= 0 Then
            Return ErrMaximumYResolutionOfSignatureIsInvalid
         End If
         NumberOfPoints = Convert.ToInt32(header(2))
         ' Zero is accepted, so a header that declares no points still parses.
         If NumberOfPoints < 0 Then
            Return ErrInvalidNumberOfPointsInVectorDataHeader
         End If
         Return Ok

      Catch ex As Exception
         Return ErrInvalidHeaderOfVectorData
      End Try
   End Function

   Private Function LoadVectorFileToString() As Integer

      If VectorFilename.Trim() = String.Empty Then
         ' A blank filename is reported with code 21010, not the missing-file code.
         Return ErrExceptionWhileSavingSigFile
      End If

      If Not My.Computer.FileSystem.FileExists(VectorFilename) Then
         Return ErrCantFindVectorSignatureFile
      End If

      VectorFileData = My.Computer.FileSystem.ReadAllText(VectorFilename)
      Return Ok
   End Function

#End Region

#Region "Public Methods"

   ''' <summary>
   ''' Public entry point; it runs the load step and then the conversion, returning the first non-Ok
   ''' code.
   ''' </summary>
   Public Function ConvertSignFileToJpegVb() As Integer
      Dim res = LoadVectorFileToString()

      If res = Ok Then
         res = VectorConversion()
      End If
      Return res
   End Function

   Private Function VectorConversion() As Integer
      Dim res As Integer = ParseVectorData()

      If res <> Ok Then
         Return res
      End If

      Dim bmp As Bitmap
      Try
         ' Dimensions too large for GDI+ throw here and are reported as an invalid header.
         bmp = New Bitmap(MaxX, MaxY)
      Catch ex As ArgumentException
         Return ErrInvalidHeaderOfVectorData
      Catch ex As OutOfMemoryException
         Return ErrInvalidHeaderOfVectorData
      End Try
      ' The JPEG name must be settled before SaveAsJpeg, which also disposes bmp.
      Me.BuildBitmapFromVector(bmp)

      'build the jeg filename

      Me.BuildJpegFilename()

      'save as jpeg

      res = SaveAsJpeg(bmp)
      Return res

   End Function

   Private Sub BuildBitmapFromVector(ByVal bmp As Bitmap)

      Dim bmpg As Graphics = Graphics.FromImage(bmp)

      Dim myPen As New Pen(Brushes.Black, 10)


      ' A new Bitmap starts out blank, so the whole canvas is painted white before the strokes are
      ' drawn.
      bmpg.FillRectangle(Brushes.White, 0, 0, MaxX, MaxY)
      ' Runs to Count - 2 so each point pairs with its successor; with zero or one point, no line
      ' is drawn and the image stays white.
      For i = 0 To Points.Count - 2

         Dim Point1 As cVectorPoint = Points(i)
         Dim point2 As cVectorPoint = Points(i + 1)

         ' Only the low 16 bits are compared, so a pressure of &H10001 also equals 1 and draws no
         ' segment to the next point.
         Dim pressure = CInt(Point1.Pressure And &HFFFF)

         If pressure = 1 Then
            Continue For
         End If

         bmpg.DrawLine(myPen, Point1.X, Point1.Y, point2.X, point2.Y)

      Next
      myPen.Dispose()
      bmpg.Dispose()

   End Sub

   Private Function SaveAsJpeg(ByVal bmp As Bitmap) As Integer
      Try
         bmp.Save(JpegFilename, System.Drawing.Imaging.ImageFormat.Jpeg)
      Catch ex As Exception
         Return ErrExceptionWhileSavingJpegFile
      Finally
         ' Runs on success and on failure alike, so the bitmap cannot be used after this call.
         bmp.Dispose()
      End Try
      Return Ok
   End Function

   Private Sub BuildJpegFilename()
      ' In VB, Nothing compares equal to String.Empty, so the one-argument constructor still falls
      ' through and gets a derived name.
      If JpegFilename <> String.Empty Then
         Exit Sub
      End If

      If VectorFilename.Trim() = String.Empty Then
         Exit Sub
      End If


      ' Only the file's own extension is replaced, so "c:\d.e\a.b.sig" gives "c:\d.e\a.b.jpg".
      Dim name = IO.Path.ChangeExtension(VectorFilename, Nothing)

      ' "c:\x\sig.txt" becomes "c:\x\sig.jpg".
      JpegFilename = name & ".jpg"

      ' Any existing file with that name is deleted before the new JPEG is saved.
      If My.Computer.FileSystem.FileExists(JpegFilename) Then
         My.Computer.FileSystem.DeleteFile(JpegFilename)
      End If
   End Sub

#End Region

End Class
End Namespace
