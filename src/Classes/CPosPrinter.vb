' Lays out receipts on a VB6-compatible Printer by moving its CurrentX and CurrentY, the shared
' cursor that every print method reads or advances. The constructors pick the printer by device
' name, either from the registry options or from the name passed in, and keep the application path
' used to find the logo. This class holds the alignment, and WriteLine applies it just before each
' Print. EndDoc ends the document that the earlier calls built up.
Imports SmartRetailTester.Classes.Commands
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Drawing

Namespace Classes
    Public Class CPosPrinter
        ''' <summary>
        ''' Set only by SetPrinterName when a device name matches.
        ''' </summary>
        Private p As Printer
        Public Enum TextAlignment As Byte
            [Default] = 0
            Left = 1
            Center = 2
            Right = 3
        End Enum

        Private _path As String
        Private _align As TextAlignment = TextAlignment.Default

        Public Sub New(ByVal AppPath As String)
            SetPrinterName(RegistryManager.GeneralOptions.PrinterName, AppPath)
        End Sub

        Public Sub New(ByVal strPrinterName As String, ByVal AppPath As String)
            SetPrinterName(strPrinterName, AppPath)
        End Sub

        ''' <summary>
        ''' Matching is by exact DeviceName. If no printer matches, p stays Nothing and setting
        ''' DocumentName throws, so the constructor fails.
        ''' </summary>
        Private Sub SetPrinterName(ByVal PrinterName As String, ByVal AppPath As String)
            For Each objPrinter As Printer In GlobalModule.Printers
                If objPrinter.DeviceName = PrinterName Then
                    p = objPrinter
                    Exit For
                End If
            Next

            p.DocumentName = "Receipt"
            Path = AppPath

        End Sub

        Public Property Path() As String
            Get
                Return _path
            End Get
            Set(ByVal value As String)
                _path = value
            End Set
        End Property

        Public Sub PrintLogo()
            PrintImage(_path & "\Logo.gif")
            ' Leaves 600 more units below the logo, on top of the image height that PrintImage has
            ' already added.
            p.CurrentY += 600
        End Sub

        Private Sub PrintImage(ByVal fileName As String)

            Dim img As Image = Image.FromFile(fileName)
            p.PaintPicture(img, p.CurrentX, p.CurrentY)
            ' Moves the cursor below the picture so the next output starts under it. CurrentX
            ' stays where the picture began.
            p.CurrentY += img.Height
        End Sub

        Public Sub PrintImage(ByVal img As Image)
            p.PaintPicture(img, p.CurrentX, p.CurrentY)
            p.CurrentY += img.Height
        End Sub

        Public Property Alignment() As TextAlignment
            Get
                Return _align
            End Get
            Set(ByVal value As TextAlignment)
                _align = value
            End Set
        End Property

        Public Sub AlignLeft()
            _align = TextAlignment.Left
        End Sub

        Public Sub AlignCenter()
            _align = TextAlignment.Center
        End Sub

        Public Sub AlignRight()
            _align = TextAlignment.Right
        End Sub

        Public Property FontName() As String
            Get
                Return p.FontName
            End Get
            Set(ByVal value As String)
                p.FontName = value
            End Set
        End Property

        Public Property FontSize() As Single
            Get
                Return p.FontSize
            End Get
            Set(ByVal value As Single)
                p.FontSize = value
            End Set
        End Property

        Public Property Bold() As Boolean
            Get
                Return p.FontBold
            End Get
            Set(ByVal value As Boolean)
                p.FontBold = value
            End Set
        End Property

        Public Sub DrawLine()
            p.DrawWidth = 2
            ' Line with one point draws from the current position to (Width, CurrentY), so the
            ' rule runs to the right edge. The 20-unit step keeps the next text off it.
            p.Line(p.Width, p.CurrentY)
            p.CurrentY += 20
        End Sub

        Public Sub NormalFont()
            FontSize = 9.5F
        End Sub
        Public Sub BigFont()
            FontSize = 15
        End Sub
        Public Sub SmallFont()
            FontSize = 6
        End Sub

        Public Sub SetFont(Optional ByVal FontSize As Single = 9.5F, Optional ByVal FontName As String = "FontA1x1", Optional ByVal BoldType As Boolean = False)
            Me.FontSize = FontSize
            Me.FontName = FontName
            Bold = BoldType
        End Sub

        Public Sub NewPage()
            p.NewPage()
        End Sub

        Public Property RTL() As Boolean
            Get
                Return p.RightToLeft
            End Get
            Set(ByVal value As Boolean)
                p.RightToLeft = value
            End Set
        End Property

        ''' <summary>
        ''' Each blank WriteLine moves down one line of the current font. An nlines of 0 or less
        ''' prints nothing.
        ''' </summary>
        Public Sub FeedPaper(Optional ByVal nlines As Integer = 3)
            Dim i As Integer
            For i = 1 To nlines
                WriteLine("")
            Next
        End Sub

        Public Sub GotoCol(Optional ByVal ColNumber As Integer = 0)
            ' Splits the width into 48 columns. On a 4800-wide page each column is 100, so column
            ' 12 puts CurrentX at 1200.
            Dim fCol As Single = (p.Width / 48)
            p.CurrentX = fCol * ColNumber
        End Sub

        Public Sub GotoSixth(Optional ByVal nSixth As Integer = 1)
            Dim fSixth As Single = (p.Width / 6)
            ' Sixths count from 1. On a 600-wide page, nSixth 1 is the left edge and nSixth 4
            ' starts at 100 × 3 = 300.
            p.CurrentX = fSixth * (nSixth - 1)
        End Sub

        Public Sub UnderlineOn()
            p.FontUnderline = True
        End Sub

        Public Sub UnderlineOff()
            p.FontUnderline = False
        End Sub

        Public Sub EndDoc()
            p.EndDoc()
        End Sub
        Public Sub EndJob()
            EndDoc()
        End Sub

        Public Sub WriteLine(ByVal Text As String)
            Dim w As Single = p.TextWidth(Text)
            ' Default keeps the CurrentX left by GotoCol, GotoSixth or WriteChars. With Center, a
            ' 4800-wide page and text 1200 wide, CurrentX becomes (4800 − 1200) / 2 = 1800; with
            ' Right it becomes 3600.
            Select Case _align
                Case TextAlignment.Default

                Case TextAlignment.Left
                    p.CurrentX = 0
                Case TextAlignment.Center
                    p.CurrentX = (p.Width - w) / 2
                Case TextAlignment.Right
                    p.CurrentX = p.Width - w
            End Select

            p.Print(Text)

        End Sub

        Public Sub WriteChars(ByVal Text As String)
            ' Unlike WriteLine, this applies no alignment.
            p.Write(Text)
        End Sub

        Public Sub CutPaper()
            ' Starts a new page; no separate cut command is sent.
            p.NewPage()
        End Sub

        ''' <summary>
        ''' Puts Text and Value on one row by saving CurrentY and restoring it between the two
        ''' prints. Without RTL, Text goes on the right and Value on the left; with RTL the sides
        ''' swap and Value is padded to 20 characters. The alignment stays changed afterwards, Left
        ''' or Right, and later WriteLine calls use it.
        ''' </summary>
        Public Sub WriteLine(ByVal Text As String, ByVal Value As String)
            Dim y As Single = p.CurrentY
            Select Case RTL
                Case False
                    AlignRight()
                    WriteLine(Text)
                    p.CurrentY = y
                    AlignLeft()
                    WriteLine(Value)
                Case True
                    AlignLeft()
                    WriteLine(Text)
                    p.CurrentY = y
                    AlignRight()
                    WriteLine(Value.PadLeft(20))
            End Select
        End Sub
    End Class
End Namespace
