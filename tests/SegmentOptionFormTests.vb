''' <summary>
''' Checks that closing SegmentOptionForm writes the chosen segmentation into the shared
''' OutputOptions. The values must still be there after the form is disposed. A regular expression
''' that fails to parse raises a dialog, keeps the form open and saves nothing.
''' </summary>
Public Class SegmentOptionFormTests
    <Fact>
    Public Sub ClosingSavesTheChosenSegmentation()
        Using Options As New SegmentOptionForm
            Options.Show()
            Options.SegmentSizeButton.Checked = True
            Options.DesiredSizeTextbox.Text = "25"
            Options.CloseButton.PerformClick()
        End Using
        Assert.Equal("DesiredSizeSegments", OutputOptions.TypeOfSegmentation)
        Assert.Equal("25", OutputOptions.SegmentOptionString)
    End Sub

    <Fact>
    Public Sub AnInvalidRegularExpressionKeepsTheFormOpen()
        Using Options As New SegmentOptionForm
            Options.Show()
            Options.SegmentRegexButton.Checked = True
            Options.RegexTextbox.Text = "(unclosed"
            AcceptingDialogs(Sub() Options.CloseButton.PerformClick())
            Assert.True(Options.Visible)
            Assert.NotEqual("(unclosed", OutputOptions.SegmentOptionString)

            Options.RegexTextbox.Text = "\n\n"
            ' This close is not wrapped in AcceptingDialogs because a valid pattern raises no
            ' dialog.
            Options.CloseButton.PerformClick()
            Assert.Equal("\n\n", OutputOptions.SegmentOptionString)
        End Using
    End Sub
End Class
