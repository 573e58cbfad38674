Option Compare Text

Imports System.IO
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Text.RegularExpressions
Imports Stemmer
Imports LemmaSharp
Imports System.ComponentModel

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Property Maximum() As Double
        Get
            Return _Maximum
        End Get
        Set(ByVal value As Double)
            _Maximum = value
        End Set
    End Property

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.AssemblyName.ToString
        PopulateContentCodingCheckedListBox()
    End Sub

    Private Sub AboutButton_Click(sender As Object, e As EventArgs) Handles AboutButton.Click
        ' Form controls stay disabled while the modal message box is open and are re-enabled once
        ' it closes.
        DisableAllStuff()
        ' The version shown is the assembly name with the "RIOT Scan v" prefix removed. If the
        ' name lacks that prefix, the whole name is shown.
        MsgBox(My.Application.Info.AssemblyName.ToString + vbNewLine + vbNewLine +
               "Citation information:" + vbNewLine + vbNewLine +
               "Doe, J. (2016). RIOT Scan: Recursive Inspection of Text Scanner " +
               "(Version " + My.Application.Info.AssemblyName.ToString.Replace("RIOT Scan v", "") +
               ") [Software]. Available from http://riot.example" + vbNewLine +
               vbNewLine +
               "Select the directory containing the .txt files that" + vbNewLine +
               "you would like to analyze. Make sure that your desired" + vbNewLine +
               "files are checked, then click ""Analyze"". Choose the" + vbNewLine +
               "location that you would like your output file to appear." + vbNewLine +
               "Be patient! Some files can take a long time to scan :)" + vbNewLine +
               vbNewLine +
               "This software is completely FREE." + vbNewLine +
               "This software may NOT be used for profit.", MsgBoxStyle.Information, "About RIOT Scan")
        ReenableAllStuff()
    End Sub

    Private Sub SelectFiles_Click(sender As Object, e As EventArgs) Handles SelectFiles.Click
        ' The list is cleared before the dialog opens. Cancelling the dialog therefore leaves an
        ' empty list rather than the previous folder's files.
        FilesToInvestigateCheckedListBox.Items.Clear()
        ' Find the folder the user wants to open/read .txt files from. Deliberately calling it
        'FolderBrowserDialog instead of OpenFileDialog so that the user isn't confused.
        If InputFolderBrowser.ShowDialog = DialogResult.OK Then
            Me.Text = My.Application.Info.AssemblyName.ToString + "...  indexing files..."
            FilesAreInHere = InputFolderBrowser.SelectedPath

            ' Enumerates .txt files in selected directory:
            Dim FoundFiles = New IO.DirectoryInfo(FilesAreInHere)
            'Pattern Match is TXT:
            For Each foundFile In FoundFiles.GetFiles("*.txt", SearchOption.TopDirectoryOnly)
                Me.FilesToInvestigateCheckedListBox.Items.Add(foundFile.Name)
            Next

            'Set all to Checked
            For i = 0 To FilesToInvestigateCheckedListBox.Items.Count - 1 Step 1
                ' Every file found starts checked, so the user only has to uncheck the files to
                ' skip.
                FilesToInvestigateCheckedListBox.SetItemChecked(i, True)
            Next

            Me.Text = My.Application.Info.AssemblyName.ToString
            ' Files are listed by name only. Full paths are rebuilt from FilesAreInHere when
            ' analysis starts.
            If FilesToInvestigateCheckedListBox.Items.Count <> 0 Then
                MessageBox.Show("All .txt files in " + FilesAreInHere + " are ready to scan.")
            Else
                MessageBox.Show("There are no .txt files in that directory!")
            End If
        End If
    End Sub

    Private Sub AnalyzeButton_Click(sender As Object, e As EventArgs) Handles AnalyzeButton.Click
        ' This stops the run before any dialog opens or controls are disabled, so nothing has to
        ' be restored.
        If FilesToInvestigateCheckedListBox.CheckedItems.Count = 0 Then
            MessageBox.Show("Please choose some files to analyze!", "A slight problem...",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The output folder dialog opens in the input folder.
        OutputFolderBrowser.SelectedPath = FilesAreInHere
        If OutputFolderBrowser.ShowDialog = DialogResult.OK Then

            FilesGoHere = OutputFolderBrowser.SelectedPath

            ' Adding a trailing backslash lets output file names be appended to this folder
            ' directly, with no separator needed.
            If FilesGoHere.Last <> "\" Then
                FilesGoHere = FilesGoHere + "\"
            End If

            Dim File As String
            Dim Index As Object

            'Disable MainForm elements and enable CancellationButton
            DisableAllStuff()
            ' This is set after DisableAllStuff so that call cannot leave the cancel button
            ' disabled while a run is in progress.
            CancellationButton.Enabled = True

            'Set Maximum Value for Progress Bar
            ProgressBar1.Minimum = 0
            ' One progress step per checked file, so the bar's range matches the number of entries
            ' handed to the worker.
            ProgressBar1.Maximum = FilesToInvestigateCheckedListBox.CheckedItems.Count

            Me.Text = My.Application.Info.AssemblyName.ToString + "...  gathering file information..."

            Dim FileInformation As New List(Of String) 'name and location of each checked file

            'Fill FileName and File in FileInformation:
            Dim Count As Integer = 0
            ' CheckedIndices gives positions in the full item list, so Items(Index) returns the
            ' checked file's name.
            For Each Index In FilesToInvestigateCheckedListBox.CheckedIndices
                File = FilesToInvestigateCheckedListBox.Items(Index).ToString + vbNewLine

                Dim FileLocation As String = FilesAreInHere + "\" + FilesToInvestigateCheckedListBox.Items(Index).ToString
                ' Each entry is the display name, then vbNewLine (CR LF), then the full path, e.g.
                ' "a.txt" & vbCrLf & "C:\in\a.txt". Code reading these entries must split on that
                ' line break.
                FileInformation.Add(File + FileLocation)
                Count += 1
            Next

            Dim FilesToInvestigate(FilesToInvestigateCheckedListBox.CheckedItems.Count + 1) As String

            Dim i As ULong
            For i = 0 To CType(FilesToInvestigateCheckedListBox.CheckedItems.Count - 1, ULong)
                'Verify (in terms of sequential adding to a string) that the filename and text are correctly generated.
                Dim FileParts() As String
                Dim FileName, FileText As String
                ' Splitting on CR alone puts the name in part 0. The LF stays at the start of the
                ' next part, so after removing the name from the entry, the remainder is CR LF
                ' followed by the path.
                FileParts = FileInformation(CType(i, Integer)).Split(CChar(vbCr))
                FileName = FileParts(0)
                FileText = FileInformation(CType(i, Integer)).Remove(0, FileName.Length)
            Next

            ' The stamp is taken once on the UI thread before the worker starts, formatted as
            ' four-digit year, two-digit month and two-digit day.
            fileDateTime = Date.Now.ToString("yyyy-MM-dd")
            ' The list reaches the worker as e.Argument. RunWorkerAsync throws
            ' InvalidOperationException if the worker is still busy with an earlier run.
            BG_Worker.RunWorkerAsync(FileInformation)

            Me.Text = My.Application.Info.AssemblyName.ToString + "...  Processing Text..."

        End If

    End Sub

    Private Sub PopulateContentCodingCheckedListBox()
        ' Items are added in this fixed order, so each dictionary's position in the list is the
        ' same on every run.
        With ContentCodingCheckedListBox
            .Items.Add("Abstraction (Broad Method)")
            .Items.Add("Regressive Imagery System")
            .Items.Add("Harvard General Inquirer")
            .Items.Add("Body Type System")
            .Items.Add("English Prime System")
            .Items.Add("Financial Sentiment System")
            .Items.Add("Dolch Sight Words")
            .Items.Add("Onomatopoeia Words")
            .Items.Add("Whissell's Dictionary of Affect in Language")
            .Items.Add("Affective Norms for English Words (ANEW - All Subjects)")
            .Items.Add("Affective Norms for English Words (ANEW - Male Subjects)")
            .Items.Add("Affective Norms for English Words (ANEW - Female Subjects)")
            .Items.Add("Whirlall Words")
            .Items.Add("Vowels and Consonants")
            .Items.Add("Lexicoder Sentiment Dictionary")
            .Items.Add("Common Nouns")
            .Items.Add("Analogy / Being")
            .Items.Add("Toronto Word Pool Norms")
            .Items.Add("Laver & Garry Policy Position System")
            .Items.Add("Opinion Lexicon")
            .Items.Add("Social Ties Dictionary")
            .Items.Add("DIC-LSA Norms")
            .Items.Add("Gilhooly and Logie Word Norms")
            .Items.Add("AFINN Lexicon")
            .Items.Add("LabMT Lexicon")
            .Items.Add("PANAS-X Word List")
            .Items.Add("Forest Value Dictionary")
            .Items.Add("Brysbaert et al. Concreteness Norms")
            .Items.Add("Value Lexicon")
            .Items.Add("Lexicoder Topic Dictionary")
            .Items.Add("Agitation-Dejection Dictionary (English Translation)")
            .Items.Add("Home Perceptions Dictionary")
            .Items.Add("Privacy Dictionary")
            .Items.Add("Self-talk Dictionary")
            .Items.Add("Moral Foundations Dictionary")
            .Items.Add("Mindfulness Dictionary")
            .Items.Add("Aging Stereotypes Dictionary")
            .Items.Add("Global Citizen Dictionary")
        End With
    End Sub

End Class
