Imports System.IO
Imports System.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'This is the function that controls the visual updates in the interface as the app progresses through its various steps. BG_Worker calls this function regularly so that the user is informed of current progress, which file is being processed, and the currently being processed coding schemes.
    Private Sub BG_Worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BG_Worker.ProgressChanged
        ' ProgressPercentage must lie between the bar's Minimum and Maximum, or the Value setter
        ' throws ArgumentOutOfRangeException.
        Me.ProgressBar1.Value = e.ProgressPercentage
        ' The file and scheme names are read from fields the worker updates, not from the event
        ' arguments, so they show whatever those fields hold when this runs.
        Me.StatusStripFilenameLabel.Text = "   Currently Processing: " & CurrentFileBeingProcessed
        ContentCodingName.Text = "-- " & CurrentCodingScheme
    End Sub

    'This is the text analysis itself, started by AnalyzeButton_Click. Each checked file is read and cut into segments, and each segment gets one line of figures in the output file.
    Private Sub BG_Worker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BG_Worker.DoWork
        Dim FileInformation As List(Of String) = CType(e.Argument, List(Of String))
        Dim Delimiter As String = If(EuroFormatCheckbox.Checked, ";", ",")
        Dim NumberFormat As New Globalization.NumberFormatInfo With {.NumberDecimalSeparator = If(EuroFormatCheckbox.Checked, ",", ".")}
        Dim Codings As List(Of CodingDictionary) = LoadCodingDictionaries()

        Dim Header As New List(Of String) From {"Filename", "Segment"}
        If VariationIndicesCheckbox.Checked Then Header.AddRange({"Word Count", "Unique Words", "Type-Token Ratio", "Average Word Length", "Sentences", "Words per Sentence"})
        For Each Coding In Codings
            For Each Category In Coding.Categories
                Header.Add(Coding.Name & ": " & Category & " (%)")
                If Coding.Words IsNot Nothing Then Header.Add(Coding.Name & ": " & Category & " (Avg)")
            Next
        Next
        If IncludeTextCheckbox.Checked Then Header.Add("Text")

        Using Output As New StreamWriter(FilesGoHere & My.Application.Info.AssemblyName & " Output " & fileDateTime & ".csv")
            Output.WriteLine(String.Join(Delimiter, Header.Select(AddressOf CsvText)))
            For FileNumber = 0 To FileInformation.Count - 1
                ' The display name and the full path, split on the line break between them.
                Dim FileParts() As String = FileInformation(FileNumber).Split({vbCrLf}, StringSplitOptions.None)
                If BG_Worker.CancellationPending Then e.Cancel = True : Return
                CurrentFileBeingProcessed = FileParts(0)
                BG_Worker.ReportProgress(FileNumber)
                Dim Segments As List(Of String) = SegmentText(File.ReadAllText(FileParts(1), Encoding.Default))
                For SegmentNumber = 0 To Segments.Count - 1
                    If BG_Worker.CancellationPending Then e.Cancel = True : Return
                    Dim Row As New List(Of String) From {CsvText(FileParts(0)), (SegmentNumber + 1).ToString}
                    Row.AddRange(SegmentScores(Segments(SegmentNumber), Codings).Select(Function(Score) Score.ToString("0.####", NumberFormat)))
                    If IncludeTextCheckbox.Checked Then Row.Add(CsvText(Segments(SegmentNumber)))
                    Output.WriteLine(String.Join(Delimiter, Row))
                    BG_Worker.ReportProgress(FileNumber)
                Next
            Next
            BG_Worker.ReportProgress(FileInformation.Count)
        End Using
    End Sub

    'This function is run as the very final step of any text analysis. Its primary function is to notify the user of completion (or cancellation) and put the interface back into working order.
    Private Sub BG_Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BG_Worker.RunWorkerCompleted
        'Fill the progress bar and bring the application to the front before alerting the user on the task's last step
        ProgressBar1.Value = ProgressBar1.Maximum
        Me.BringToFront()
        Me.Focus()

        ' e.Cancelled is true only if the DoWork handler marks the run cancelled. CancelAsync by
        ' itself only requests it.
        If e.Cancelled = True Then
            Me.Text = My.Application.Info.AssemblyName & "... Cancelled!"
            Call MsgBox("Text analysis cancelled!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Put on the brakes!")
        ElseIf e.Error IsNot Nothing Then
            Call MsgBox("Text analysis failed!" & vbCrLf & e.Error.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Something went wrong")
        Else
            Me.Text = "RIOT Scan... Complete!"
            Call MsgBox("Text analysis is complete!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "What a workout!")
        End If
        Me.CancellationButton.Text = "Cancel"

        'Properly readjust the various interface objects as necessary
        Call ReenableAllStuff()
        ProgressBar1.Value = ProgressBar1.Minimum
        Me.Text = My.Application.Info.AssemblyName
        StatusStripFilenameLabel.Text = "   Waiting to process text..."
        ContentCodingName.Text = Nothing

    End Sub

    ''' <summary>
    ''' IgnorePunctuationBox can only stay checked while line breaks start new sentences. It is
    ''' cleared before being disabled so no hidden checked state reaches a run.
    ''' </summary>
    Private Sub LinebreakNewSentenceBox_CheckedChanged(sender As Object, e As EventArgs) Handles LinebreakNewSentenceBox.CheckedChanged
        If LinebreakNewSentenceBox.Checked = True Then
            IgnorePunctuationBox.Enabled = True
        Else
            IgnorePunctuationBox.Checked = False
            IgnorePunctuationBox.Enabled = False
        End If
    End Sub

    'When a user clicks cancel, let's ask the background worker object to stop and provide some feedback that our program hasn't just hung.
    Private Sub CancellationButton_Click(sender As Object, e As EventArgs) Handles CancellationButton.Click
        ' CancelAsync throws InvalidOperationException unless the worker's
        ' WorkerSupportsCancellation is True. Disabling the button below makes the request go out
        ' only once per run.
        BG_Worker.CancelAsync()
        Me.Text = My.Application.Info.AssemblyName & "... cancelling..."
        CancellationButton.Text = "Cancelling..."
        CancellationButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Lemmatizing and Porter stemming are mutually exclusive. The other box is unchecked before it
    ''' is disabled, so it cannot stay checked while greyed out.
    ''' </summary>
    Private Sub LemmaGenCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles LemmaGenCheckBox.CheckedChanged
        If LemmaGenCheckBox.Checked = True Then
            PorterStemmerCheckBox.Checked = False
            PorterStemmerCheckBox.Enabled = False
        Else
            PorterStemmerCheckBox.Enabled = True
        End If
    End Sub

    Private Sub PorterStemmerCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles PorterStemmerCheckBox.CheckedChanged
        If PorterStemmerCheckBox.Checked = True Then
            LemmaGenCheckBox.Checked = False
            LemmaGenCheckBox.Enabled = False
        Else
            LemmaGenCheckBox.Enabled = True
        End If
    End Sub
 
    'This handles key presses on a text box in the options area.
    'Specifically, it only lets digits and backspace through
    Private Sub SegmentsTextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim str As String = "0123456789"
        ' ChrW(Keys.Back) is character 8, backspace, so deleting still works.
        If str.IndexOf(e.KeyChar) = -1 AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This toggles the list: if nothing is checked, everything is checked, and if even one item is
    ''' checked, everything is unchecked. An empty list does nothing.
    ''' </summary>
    Private Sub SelectUnselectAll_Click(sender As Object, e As EventArgs) Handles CheckUncheckAllButton.Click
        Dim SelectAllp As Boolean
        If FilesToInvestigateCheckedListBox.CheckedItems.Count = 0 Then
            SelectAllp = True
        Else
            SelectAllp = False
        End If
        For i = 0 To FilesToInvestigateCheckedListBox.Items.Count - 1
            FilesToInvestigateCheckedListBox.SetItemChecked(i, SelectAllp)
        Next
    End Sub

    'This will disable all the buttons and such when stuff is happening in the background, like when we're processing a text file... duh.
    Private Sub DisableAllStuff()
        ' This list must stay in step with ReenableAllStuff, or a control stays locked after a
        ' run.
        AnalyzeButton.Enabled = False
        CheckUncheckAllButton.Enabled = False
        CheckUncheckAllContentCoding.Enabled = False
        SelectFiles.Enabled = False
        FilesToInvestigateCheckedListBox.Enabled = False
        AboutButton.Enabled = False
        LinebreakNewSentenceBox.Enabled = False
        IgnorePunctuationBox.Enabled = False
        ContentCodingCheckedListBox.Enabled = False
        PorterStemmerCheckBox.Enabled = False
        VariationIndicesCheckbox.Enabled = False
        LemmaGenCheckBox.Enabled = False
        CustomCodingCheckbox.Enabled = False
        EuroFormatCheckbox.Enabled = False
        SegmentationButton.Enabled = False
        IncludeTextCheckbox.Enabled = False
    End Sub

    Private Sub ReenableAllStuff()
        AnalyzeButton.Enabled = True
        CheckUncheckAllButton.Enabled = True
        CheckUncheckAllContentCoding.Enabled = True
        SelectFiles.Enabled = True
        FilesToInvestigateCheckedListBox.Enabled = True
        AboutButton.Enabled = True
        LinebreakNewSentenceBox.Enabled = True
        VariationIndicesCheckbox.Enabled = True
        ' The cancel button is only usable while a run is in progress.
        CancellationButton.Enabled = False
        CustomCodingCheckbox.Enabled = True
        ' These two checks restore the mutual exclusion: each stemming option comes back only if
        ' the other one is unchecked.
        If PorterStemmerCheckBox.Checked = False Then
            LemmaGenCheckBox.Enabled = True
        End If
        If LemmaGenCheckBox.Checked = False Then
            PorterStemmerCheckBox.Enabled = True
        End If
        ContentCodingCheckedListBox.Enabled = True
        If LinebreakNewSentenceBox.Checked = True Then
            IgnorePunctuationBox.Enabled = True
        Else
            IgnorePunctuationBox.Checked = False
            IgnorePunctuationBox.Enabled = False
        End If
        EuroFormatCheckbox.Enabled = True
        SegmentationButton.Enabled = True
        IncludeTextCheckbox.Enabled = True
    End Sub


    Private Sub CustomCodingCheckbox_CheckedChanged(sender As Object, e As EventArgs) Handles CustomCodingCheckbox.CheckedChanged

        If CustomCodingCheckbox.Checked = True Then
            PickCustomDictionaryDialog.Filter = "txt files (*.txt)|*.txt"

            If PickCustomDictionaryDialog.ShowDialog() = DialogResult.OK Then
                Try
                    ' Encoding.Default is the system ANSI code page, so non-ASCII entries depend
                    ' on the machine's regional settings.
                    Using r As New StreamReader(PickCustomDictionaryDialog.FileName, System.Text.Encoding.Default)
                        ' The whole file is upper-cased, so header keys such as $NAME: match in any
                        ' letter case. CR and LF are trimmed only at both ends, so a leading blank
                        ' line makes StartsWith("$NAME:") fail.
                        CustomDictionary = r.ReadToEnd.ToUpper.Trim(vbCrLf.ToCharArray)
                        ' All three markers must be present or the file is rejected. $NAME: must begin
                        ' the text, while $AUTHOR: and %%% may appear anywhere at this stage.
                        If CustomDictionary.StartsWith("$NAME:") = False Or CustomDictionary.Contains("$AUTHOR:") = False Or CustomDictionary.Contains("%%%") = False Then
                            Throw New ApplicationException("Exception Occured")
                        Else
                            ' ReadToEnd has already filled the reader's buffer, so it must be
                            ' discarded along with the seek. Otherwise ReadLine would keep reading
                            ' from the old buffer position and not from the start of the file.
                            r.DiscardBufferedData()
                            r.BaseStream.Seek(0, SeekOrigin.Begin)
                            CustomDictionaryName = r.ReadLine.ToUpper.Trim
                            If CustomDictionaryName.Contains("$NAME:") = False Then
                                Throw New ApplicationException("Exception Occured")
                            Else
                                ' The line-by-line pass is stricter: $AUTHOR: must be on the second
                                ' line, so a file that passed the whole-text check can still be
                                ' rejected here.
                                CustomDictionaryAuthor = r.ReadLine.ToUpper

                                If CustomDictionaryAuthor.Contains("$AUTHOR:") = False Then
                                    Throw New ApplicationException("Exception Occured")
                                Else
                                    CustomDictionaryAuthor = CustomDictionaryAuthor.Replace("$AUTHOR:", "").Trim

                                    'We're still reading the Max Cats for no reason, but it doesn't doesn't do anything...
                                    If CustomDictionary.Contains("$MAXCATS:") Then CustomDictionaryWidth = r.ReadLine.ToUpper : Call MsgBox("You no longer need a $MAXCATS: statement in your" & vbCrLf & "custom dictionary file. This will not cause any problems," & vbCrLf & "but RIOT Scan now automatically detects this property.") : CustomDictionaryWidth = CustomDictionaryWidth.Replace("$MAXCATS:", "").Trim
                                End If
                            End If
                        End If
                    End Using
                    CustomDictionaryLabel.Text = CustomDictionaryName.Replace("$NAME:", "").Trim
                    Call MsgBox("Successfully Loaded " & PickCustomDictionaryDialog.SafeFileName)
                Catch ex As Exception
                    ' Unchecking here fires this handler again through CheckedChanged, so the Else
                    ' branch runs: the label goes back to "None..." and CustomDictionary is
                    ' cleared. A failed load therefore never leaves a partly read dictionary
                    ' behind.
                    CustomCodingCheckbox.Checked = False
                    Call MsgBox(PickCustomDictionaryDialog.SafeFileName & vbCrLf & "does not appear to be valid as a RIOT Scan dictionary.", MsgBoxStyle.Critical) 'I don't really like this... but it's easy to implement.
                End Try
            Else
                CustomDictionaryLabel.Text = "None..."
                ' Cancelling the dialog clears the dictionary the same way, through the re-entrant
                ' CheckedChanged call.
                CustomCodingCheckbox.Checked = False
            End If
        Else
            CustomDictionaryLabel.Text = "None..."
            ' Cleared so an unchecked box never leaves an old dictionary in use.
            CustomDictionary = ""
        End If
    End Sub

    Private Sub CheckUncheckAllContentCoding_Click(sender As Object, e As EventArgs) Handles CheckUncheckAllContentCoding.Click
        Dim SelectAllp As Boolean
        If ContentCodingCheckedListBox.CheckedItems.Count = 0 Then
            SelectAllp = True
        Else
            SelectAllp = False
        End If
        'Check all or none of the checkboxes!
        For i = 0 To ContentCodingCheckedListBox.Items.Count - 1
            ContentCodingCheckedListBox.SetItemChecked(i, SelectAllp)
        Next
    End Sub

    Private Sub SegmentationButton_Click(sender As Object, e As EventArgs) Handles SegmentationButton.Click
        ' This opens modally, so this handler waits until the segmentation form is closed.
        Call SegmentOptionForm.ShowDialog()
    End Sub
End Class
