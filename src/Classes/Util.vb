' Shared WinForms hover and keypress handlers. Buttons grow and turn bold on mouse enter and
' shrink back on leave, check boxes and radio buttons swap fonts, and address text boxes filter
' keystrokes. Each leave handler undoes its enter handler only if the control's Enabled state is
' the same at both events.
Namespace Classes
Public Class Util

#Region "UserControl"

    ''' <summary>
    ''' k sets the step. With k = 1, an 80x23 button becomes 84x25 and moves 2 px left and 1 px up,
    ''' so its centre stays put. ButtonMouseLeave passes -1 to reverse exactly that change.
    ''' </summary>
    Public Shared Sub ButtonMouseEnter(sender As Object, Optional k As Integer = 1)
        Dim btnSender As System.Windows.Forms.Button = CType(sender, Global.System.Windows.Forms.Button)
        If btnSender.Enabled Then
            btnSender.Width = btnSender.Width + 4 * k
            btnSender.Height = btnSender.Height + 2 * k
            btnSender.Top = btnSender.Top - k
            btnSender.Left = btnSender.Left - 2 * k
            ' Any k other than -1 picks the bold 9.75 pt font, and only -1 restores regular 8.25
            ' pt.
            btnSender.Font = UsingFont(k <> -1)
        End If
    End Sub

    ''' <summary>
    ''' Address boxes take digits, at most three dots, "/" and control keys.
    ''' </summary>
    Public Shared Sub AddressKeyPress(sender As Object, e As KeyPressEventArgs)
        Dim addressBox As TextBox = TryCast(sender, TextBox)

        If e.KeyChar = "."c AndAlso (addressBox.Text.Split(".".ToCharArray()).Length - 1) > 2 Then

            e.Handled = True
        End If

        ' Dots and "/" both pass this test, so only the check above limits dots, and any number of
        ' "/" is accepted.
        If Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse (e.KeyChar = "."c) OrElse (e.KeyChar = "/")) Then
            e.Handled = True
        End If
    End Sub

    Public Shared Sub ButtonMouseLeave(sender As Object)
        Util.ButtonMouseEnter(sender, -1)
    End Sub

    Private Shared Function UsingFont(Optional forButtonEnter As Boolean = False) As System.Drawing.Font
        If forButtonEnter Then
            Return New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        End If
        Return New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
    End Function

    Private Shared Function UsingFontStandard(Optional forMouseEnter As Boolean = False) As System.Drawing.Font
        If forMouseEnter Then
            Return New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        End If
        Return New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    End Function

    Private Shared Function UsingFontStandardUnderlined(Optional forMouseEnter As Boolean = False) As System.Drawing.Font

        If forMouseEnter Then
            ' The hover font is 8.25 pt in the leave case and 8.75 pt underlined here, so a check
            ' box changes both size and style.
            Return New System.Drawing.Font("Arial", 8.75!, System.Drawing.FontStyle.Underline)
        End If
        Return New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    End Function


    Public Shared Sub CheckBoxMouseEnter(sender As Object)
        Dim ch As System.Windows.Forms.CheckBox = CType(sender, Global.System.Windows.Forms.CheckBox)
        If ch.Enabled Then
            ch.Font = UsingFontStandardUnderlined(True)
        End If
    End Sub

    Public Shared Sub CheckBoxMouseLeave(sender As Object)
        Dim ch As System.Windows.Forms.CheckBox = CType(sender, Global.System.Windows.Forms.CheckBox)
        If ch.Enabled Then
            ch.Font = UsingFontStandardUnderlined(False)
        End If
    End Sub

    Public Shared Sub RadioButtonMouseEnter(sender As Object)

        Dim rb As System.Windows.Forms.RadioButton = CType(sender, Global.System.Windows.Forms.RadioButton)
        If rb.Enabled Then
            rb.Font = UsingFontStandard(True)
        End If
    End Sub

    Public Shared Sub RadioButtonMouseLeave(sender As Object)

        Dim rb As System.Windows.Forms.RadioButton = CType(sender, Global.System.Windows.Forms.RadioButton)
        If rb.Enabled Then
            rb.Font = UsingFontStandard(False)
        End If
    End Sub

#End Region


End Class
End Namespace
