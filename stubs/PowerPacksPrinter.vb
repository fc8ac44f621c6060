' Plain stand-in for the VB6-compatible Printer of Visual Basic Power Packs (outside library, not
' available here); a printer is a device. It lists the installed printers and keeps the page
' position and font as a printer would, but puts nothing on paper.
Imports System.Drawing
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer
        Public Property DeviceName As String
        Public Property DocumentName As String
        Public Property CurrentX As Single
        Public Property CurrentY As Single
        Public Property Width As Integer = 4000
        Public Property DrawWidth As Short = 1
        Public Property FontName As String = "Courier New"
        Public Property FontSize As Single = 10
        Public Property FontBold As Boolean
        Public Property FontUnderline As Boolean
        Public Property RightToLeft As Boolean

        Public Function TextWidth(text As String) As Single
            Using font As New Font(FontName, FontSize, If(FontBold, FontStyle.Bold, FontStyle.Regular)), bitmap As New Bitmap(1, 1), graphics As Graphics = Graphics.FromImage(bitmap)
                Return graphics.MeasureString(text, font).Width
            End Using
        End Function

        Public Sub Print(text As String)
            Write(text)
            CurrentX = 0
            CurrentY += FontSize * 1.5F
        End Sub

        Public Sub Write(text As String)
            CurrentX += TextWidth(text)
        End Sub

        ''' <summary>
        ''' The Power Packs Printer draws the picture on the page, but this stub draws nothing.
        ''' </summary>
        Public Sub PaintPicture(picture As Image, x As Single, y As Single)
        End Sub

        ''' <summary>
        ''' The Power Packs Printer draws a line from CurrentX, CurrentY to the point, but this stub
        ''' only moves there.
        ''' </summary>
        Public Sub Line(x As Single, y As Single)
            CurrentX = x
            CurrentY = y
        End Sub

        Public Sub NewPage()
            CurrentX = 0
            CurrentY = 0
        End Sub

        Public Sub EndDoc()
            NewPage()
        End Sub
    End Class

    Public Module GlobalModule
        Public ReadOnly Property Printers As List(Of Printer)
            Get
                Dim list As New List(Of Printer)
                For Each name As String In PrinterSettings.InstalledPrinters
                    list.Add(New Printer With {.DeviceName = name})
                Next
                Return list
            End Get
        End Property
    End Module
End Namespace
