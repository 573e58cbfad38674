''' <summary>
''' Checks MainForm's option controls after Show: the number of content coding options, the
''' toggle-all buttons, and the locks that keep option pairs consistent. The toggle-all buttons
''' check every item only when none is checked and otherwise clear all. Ignoring punctuation is
''' allowed only while line breaks end sentences. The stemmer and lemmatiser exclude each other, and
''' the About dialog's re-enabling of the form must not undo that.
''' </summary>
Public Class MainFormTests
    <Fact>
    Public Sub ShownFormListsTheContentCodingOptions()
        Using Form As New MainForm
            Form.Show()
            Assert.Equal(38, Form.ContentCodingCheckedListBox.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SelectUnselectAllChecksAllWhenNoneIsCheckedAndElseUnchecksAll()
        Using Form As New MainForm
            Form.Show()
            Form.FilesToInvestigateCheckedListBox.Items.AddRange({"a.txt", "b.txt"})
            Form.FilesToInvestigateCheckedListBox.SetItemChecked(0, True)
            ' One of two checked counts as "some", so the click clears both.
            Form.CheckUncheckAllButton.PerformClick()
            Assert.Equal(0, Form.FilesToInvestigateCheckedListBox.CheckedItems.Count)
            Form.CheckUncheckAllButton.PerformClick()
            Assert.Equal(2, Form.FilesToInvestigateCheckedListBox.CheckedItems.Count)

            Form.CheckUncheckAllContentCoding.PerformClick()
            Assert.Equal(38, Form.ContentCodingCheckedListBox.CheckedItems.Count)
            ' With 37 of 38 checked, the next click clears all rather than checking the rest.
            Form.ContentCodingCheckedListBox.SetItemChecked(3, False)
            Form.CheckUncheckAllContentCoding.PerformClick()
            Assert.Equal(0, Form.ContentCodingCheckedListBox.CheckedItems.Count)
        End Using
    End Sub

    <Fact>
    Public Sub OptionLocksHoldAndSurviveReenabling()
        Using Form As New MainForm
            Form.Show()
            Form.LinebreakNewSentenceBox.Checked = True
            Assert.True(Form.IgnorePunctuationBox.Enabled)
            Form.IgnorePunctuationBox.Checked = True
            ' Turning line breaks off must both clear and disable the punctuation option.
            Form.LinebreakNewSentenceBox.Checked = False
            Assert.False(Form.IgnorePunctuationBox.Checked)
            Assert.False(Form.IgnorePunctuationBox.Enabled)

            Form.PorterStemmerCheckBox.Checked = True
            Assert.False(Form.LemmaGenCheckBox.Enabled)
            ' About disables the form while its message box is open and re-enables it after.
            AcceptingDialogs(Sub() Form.AboutButton.PerformClick())
            Assert.True(Form.PorterStemmerCheckBox.Enabled)
            Assert.False(Form.LemmaGenCheckBox.Enabled)
            Assert.False(Form.IgnorePunctuationBox.Enabled)

            Form.PorterStemmerCheckBox.Checked = False
            Form.LemmaGenCheckBox.Checked = True
            Assert.False(Form.PorterStemmerCheckBox.Enabled)
        End Using
    End Sub
End Class
