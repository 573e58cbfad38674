' Lets the user pick one of four segmentation modes and the text parameter for that mode, both
' held in the shared OutputOptions. Load selects the radio button and fills the textbox matching
' the stored mode. Each button's CheckedChanged handler writes its mode name back and enables only
' the textbox that mode uses. Closing copies that textbox into SegmentOptionString and cancels the
' close if a regex will not compile. Under Option Compare Text the Select Case matches on mode
' names ignore case.
Option Compare Text

Imports System.Text.RegularExpressions

Public Class SegmentOptionForm
    ''On load, check what option is selected and set up the form accordingly
    Private Sub SegmentOptionForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A mode string matching none of the four cases leaves every button and textbox as
        ' designed.
        Select Case OutputOptions.TypeOfSegmentation
            Case "None"
                Me.NoSegmentButton.Select()
            Case "EqualNumSegments"
                Me.EqualSizeSegmentButton.Select()
                Me.EqualSizeTextbox.Text = OutputOptions.SegmentOptionString
            Case "DesiredSizeSegments"
                Me.SegmentSizeButton.Select()
                Me.DesiredSizeTextbox.Text = OutputOptions.SegmentOptionString
            Case "RegexSplits"
                Me.SegmentRegexButton.Select()
                Me.RegexTextbox.Text = OutputOptions.SegmentOptionString
        End Select
    End Sub

    ''When form closes, save settings to output options
    ''and perform verification of appropriate settings.
    ''If verification fails, cancel close
    Private Sub SegmentOptionForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim re As Regex
        Select Case OutputOptions.TypeOfSegmentation
            Case "None"
                ' "None" overwrites any earlier parameter with "0" instead of keeping it.
                OutputOptions.SegmentOptionString = "0"
            Case "EqualNumSegments"
                ' The text is stored as typed, so an empty box stores an empty string.
                OutputOptions.SegmentOptionString = Me.EqualSizeTextbox.Text
            Case "DesiredSizeSegments"
                OutputOptions.SegmentOptionString = Me.DesiredSizeTextbox.Text
            Case "RegexSplits"
                Try
                    ' The Regex is built only to prove the pattern compiles. On failure the
                    ' previous SegmentOptionString stays and the form remains open for correction.
                    re = New Regex(Me.RegexTextbox.Text)
                    OutputOptions.SegmentOptionString = Me.RegexTextbox.Text
                Catch
                    MsgBox("Invalid regular expression!")
                    e.Cancel = True
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Shared by both size textboxes, so both accept the same keys.
    ''' </summary>
    Private Sub SizeTextbox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DesiredSizeTextbox.KeyPress, EqualSizeTextbox.KeyPress
        Dim numbers As String
        numbers = "0123456789"
        ' ChrW(Keys.Back) is backspace, allowed so digits can be deleted. Any other non-digit
        ' keystroke is swallowed.
        If numbers.IndexOf(e.KeyChar) = -1 AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub EqualSizeSegmentButton_CheckedChanged(sender As Object, e As EventArgs) Handles EqualSizeSegmentButton.CheckedChanged
        ' Enabling only the textbox for the chosen mode keeps FormClosing reading the one box the
        ' user could edit.
        OutputOptions.TypeOfSegmentation = "EqualNumSegments"
        RegexTextbox.Enabled = False
        DesiredSizeTextbox.Enabled = False
        EqualSizeTextbox.Enabled = True
    End Sub

    Private Sub SegmentSizeButton_CheckedChanged(sender As Object, e As EventArgs) Handles SegmentSizeButton.CheckedChanged
        OutputOptions.TypeOfSegmentation = "DesiredSizeSegments"
        RegexTextbox.Enabled = False
        DesiredSizeTextbox.Enabled = True
        EqualSizeTextbox.Enabled = False
    End Sub

    Private Sub SegmentRegexButton_CheckedChanged(sender As Object, e As EventArgs) Handles SegmentRegexButton.CheckedChanged
        OutputOptions.TypeOfSegmentation = "RegexSplits"
        RegexTextbox.Enabled = True
        DesiredSizeTextbox.Enabled = False
        EqualSizeTextbox.Enabled = False
    End Sub

    Private Sub NoSegmentButton_CheckedChanged(sender As Object, e As EventArgs) Handles NoSegmentButton.CheckedChanged
        OutputOptions.TypeOfSegmentation = "None"
        RegexTextbox.Enabled = False
        DesiredSizeTextbox.Enabled = False
        EqualSizeTextbox.Enabled = False
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        ' Close raises FormClosing, so this button and the window's own close both go through the
        ' same validation.
        Me.Close()
    End Sub
End Class
