' Lets the user pick a folder of .txt files, choose which to scan and an output folder, then hands
' the checked files to a background worker; the rest of the form turns tab-separated dictionaries
' into per-segment percentages and mean values. SelectFiles_Click sets FilesAreInHere, which
' AnalyzeButton_Click needs for the output dialog's start folder and for every file path it
' builds. Scoring takes its dictionaries from LoadCodingDictionaries and its segments from
' SegmentText, and SegmentScores adds columns in dictionary order. ReduceWord shapes dictionary
' keys and text words from the same two check boxes, so those boxes must keep one state between
' loading and scoring. Option Compare Text makes string = and Select Case ignore case, but not
' Dictionary keys or Distinct, which is why words are upper-cased.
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

    ''' <summary>
    ''' Reads and writes _Maximum with no range check.
    ''' </summary>
    Public Property Maximum() As Double
        Get
            Return _Maximum
        End Get
        Set(ByVal value As Double)
            _Maximum = value
        End Set
    End Property

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The other handlers add a status suffix to this title and later set it back to the bare
        ' assembly name.
        Me.Text = My.Application.Info.AssemblyName
        PopulateContentCodingCheckedListBox()
    End Sub

    Private Sub AboutButton_Click(sender As Object, e As EventArgs) Handles AboutButton.Click
        ' Controls stay disabled only while the modal box is open and are re-enabled once it
        ' closes.
        DisableAllStuff()
        MsgBox(My.Application.Info.AssemblyName + vbNewLine + vbNewLine +
               "Citation information:" + vbNewLine + vbNewLine +
               "Doe, J. (2016). RIOT Scan: Recursive Inspection of Text Scanner " +
               "(Version " + My.Application.Info.AssemblyName.Replace("RIOT Scan v", "") +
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
        ' The list is cleared before the dialog opens, so cancelling it also leaves the list
        ' empty.
        FilesToInvestigateCheckedListBox.Items.Clear()
        ' Find the folder the user wants to open/read .txt files from. Deliberately calling it
        'FolderBrowserDialog instead of OpenFileDialog so that the user isn't confused.
        If InputFolderBrowser.ShowDialog = DialogResult.OK Then
            Me.Text = My.Application.Info.AssemblyName + "...  indexing files..."
            ' Kept for AnalyzeButton_Click, which rebuilds each full path from this folder and the
            ' stored file name.
            FilesAreInHere = InputFolderBrowser.SelectedPath

            ' Enumerates .txt files in selected directory:
            Dim FoundFiles = New IO.DirectoryInfo(FilesAreInHere)
            'Pattern Match is TXT:
            For Each foundFile In FoundFiles.GetFiles("*.txt", SearchOption.TopDirectoryOnly)
                ' Only the bare file name is stored. A three-letter extension in the GetFiles
                ' pattern also matches longer extensions that begin with it, such as .txtx.
                Me.FilesToInvestigateCheckedListBox.Items.Add(foundFile.Name)
            Next

            'Set all to Checked
            For i = 0 To FilesToInvestigateCheckedListBox.Items.Count - 1 Step 1
                ' Every file found starts checked, so by default the whole folder is scanned.
                FilesToInvestigateCheckedListBox.SetItemChecked(i, True)
            Next

            Me.Text = My.Application.Info.AssemblyName
            If FilesToInvestigateCheckedListBox.Items.Count <> 0 Then
                MessageBox.Show("All .txt files in " + FilesAreInHere + " are ready to scan.")
            Else
                MessageBox.Show("There are no .txt files in that directory!")
            End If
        End If
    End Sub

    Private Sub AnalyzeButton_Click(sender As Object, e As EventArgs) Handles AnalyzeButton.Click
        ' Stops before any dialog opens or any control is disabled.
        If FilesToInvestigateCheckedListBox.CheckedItems.Count = 0 Then
            MessageBox.Show("Please choose some files to analyze!", "A slight problem...",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The output dialog opens at the input folder.
        OutputFolderBrowser.SelectedPath = FilesAreInHere
        If OutputFolderBrowser.ShowDialog = DialogResult.OK Then

            FilesGoHere = OutputFolderBrowser.SelectedPath

            ' Guarantees a trailing separator, so a file name can be appended straight onto
            ' FilesGoHere.
            If FilesGoHere.Last <> "\" Then
                FilesGoHere = FilesGoHere + "\"
            End If

            Dim File As String
            Dim Index As Object

            'Disable MainForm elements and enable CancellationButton
            DisableAllStuff()
            ' Enabled after DisableAllStuff, so the run can still be cancelled while the other
            ' controls are off.
            CancellationButton.Enabled = True

            'Set Maximum Value for Progress Bar
            ProgressBar1.Minimum = 0
            ' One progress unit per checked file.
            ProgressBar1.Maximum = FilesToInvestigateCheckedListBox.CheckedItems.Count

            Me.Text = My.Application.Info.AssemblyName + "...  gathering file information..."

            Dim FileInformation As New List(Of String) 'name and location of each checked file

            'Fill FileName and File in FileInformation:
            Dim Count As Integer = 0
            For Each Index In FilesToInvestigateCheckedListBox.CheckedIndices
                ' Each entry is the file name, a line break, then the full path. For "a.txt" in
                ' "C:\in", the entry is "a.txt", CR LF, "C:\in\a.txt".
                File = FilesToInvestigateCheckedListBox.Items(Index).ToString + vbNewLine

                Dim FileLocation As String = FilesAreInHere + "\" + FilesToInvestigateCheckedListBox.Items(Index).ToString
                FileInformation.Add(File + FileLocation)
                Count += 1
            Next

            Dim FilesToInvestigate(FilesToInvestigateCheckedListBox.CheckedItems.Count + 1) As String

            Dim i As ULong
            For i = 0 To CType(FilesToInvestigateCheckedListBox.CheckedItems.Count - 1, ULong)
                'Verify (in terms of sequential adding to a string) that the filename and text are correctly generated.
                Dim FileParts() As String
                Dim FileName, FileText As String
                ' Splitting at the CR gives the name as the first part. Removing the name's length
                ' from the entry leaves the CR LF and the path.
                FileParts = FileInformation(CType(i, Integer)).Split(CChar(vbCr))
                FileName = FileParts(0)
                FileText = FileInformation(CType(i, Integer)).Remove(0, FileName.Length)
            Next

            ' Taken once before the worker starts, so every file of the run shares one stamp in
            ' year-month-day form.
            fileDateTime = Date.Now.ToString("yyyy-MM-dd")
            ' The worker gets the whole FileInformation list as its argument. RunWorkerAsync
            ' throws InvalidOperationException if the worker is still busy.
            BG_Worker.RunWorkerAsync(FileInformation)

            ' RunWorkerAsync returns at once, so this title shows while the worker runs.
            Me.Text = My.Application.Info.AssemblyName + "...  Processing Text..."

        End If

    End Sub

    ''' <summary>
    ''' Lookups go by item text, not position. CheckedItems keeps this order, so it sets the order
    ''' of the built-in score columns. Each text must match a Case in BuiltInDictionary or "Vowels
    ''' and Consonants", ignoring case.
    ''' </summary>
    Private Sub PopulateContentCodingCheckedListBox()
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

    ''' <summary>
    ''' A word is a run of letters, digits and apostrophes.
    ''' </summary>
    Private Const WordPattern As String = "[\p{L}\d']+"

    ''' <summary>
    ''' Built once per form and reused for every word that ReduceWord handles.
    ''' </summary>
    Dim WordStemmer As New PorterStemmer
    Dim WordLemmatizer As New LemmatizerPrebuiltCompact(LanguagePrebuilt.English)

    ''' <summary>
    ''' One dictionary of a run. Words is Nothing for "Vowels and Consonants", which counts letters.
    ''' </summary>
    Private Class CodingDictionary
        Public Name As String
        ''' <summary>
        ''' Headings from the dictionary's heading row, without the word column. Each Words array is
        ''' indexed in the same order.
        ''' </summary>
        Public Categories() As String
        ''' <summary>
        ''' Keys are upper-case and passed through ReduceWord. Each array has one slot per category,
        ''' with Nothing where the cell was blank.
        ''' </summary>
        Public Words As Dictionary(Of String, Double?())
    End Class

    ''' <summary>
    ''' A custom dictionary comes first, then checked built-ins in list order. SegmentScores writes
    ''' columns in this order.
    ''' </summary>
    Private Function LoadCodingDictionaries() As List(Of CodingDictionary)
        Dim Codings As New List(Of CodingDictionary)
        ' Unchecking "Use Custom Dictionary:", or a failed load, empties CustomDictionary.
        If CustomDictionary <> "" Then Codings.Add(ReadDictionary(CustomDictionaryName.Replace("$NAME:", "").Trim, CustomDictionary))
        For Each CodingOption As String In ContentCodingCheckedListBox.CheckedItems
            If CodingOption = "Vowels and Consonants" Then
                ' No Words table. SegmentScores counts letters for this entry instead of looking
                ' up words.
                Codings.Add(New CodingDictionary With {.Name = CodingOption, .Categories = {"Vowels", "Consonants"}})
            Else
                Codings.Add(ReadDictionary(CodingOption, BuiltInDictionary(CodingOption)))
            End If
        Next
        Return Codings
    End Function

    ''' <summary>
    ''' The list is sorted, so each option's dictionary is found by the item's text.
    ''' </summary>
    Private Function BuiltInDictionary(CodingOption As String) As String
        Select Case CodingOption
            Case "Abstraction (Broad Method)" : Return My.Resources.WordNet_Concreteness
            Case "Regressive Imagery System" : Return My.Resources.RID_edited
            Case "Harvard General Inquirer" : Return My.Resources.GeneralInquirerDic
            Case "Body Type System" : Return My.Resources.BodyType_edited
            Case "English Prime System" : Return My.Resources.English_Prime
            Case "Financial Sentiment System" : Return My.Resources.Financial_Sentiment_Dictionary
            Case "Dolch Sight Words" : Return My.Resources.Dolch
            Case "Onomatopoeia Words" : Return My.Resources.Onomatopoeia
            Case "Whissell's Dictionary of Affect in Language" : Return My.Resources.WDAL
            Case "Affective Norms for English Words (ANEW - All Subjects)" : Return My.Resources.ANEW_All
            Case "Affective Norms for English Words (ANEW - Male Subjects)" : Return My.Resources.ANEW_M
            Case "Affective Norms for English Words (ANEW - Female Subjects)" : Return My.Resources.ANEW_F
            Case "Whirlall Words" : Return My.Resources.Whirlall_Words
            Case "Lexicoder Sentiment Dictionary" : Return My.Resources.LSD2011_RIOTMod
            Case "Common Nouns" : Return My.Resources.nounlist
            Case "Analogy / Being" : Return My.Resources.Analogy_Being_Dictionary
            Case "Toronto Word Pool Norms" : Return My.Resources.Toronto_Word_Norms
            Case "Laver & Garry Policy Position System" : Return My.Resources.Laver_Garry_Dictionary_of_Policy_Position
            Case "Opinion Lexicon" : Return My.Resources.Opinion_Lexicon
            Case "Social Ties Dictionary" : Return My.Resources.Social_Ties_Dictionary
            Case "DIC-LSA Norms" : Return My.Resources.DIC_LSA
            Case "Gilhooly and Logie Word Norms" : Return My.Resources.GLNorms
            Case "AFINN Lexicon" : Return My.Resources.AFINN
            Case "LabMT Lexicon" : Return My.Resources.LabMT___readable
            Case "PANAS-X Word List" : Return My.Resources.PANASX_RIOT
            Case "Forest Value Dictionary" : Return My.Resources.Forest_Value_Dictionary
            Case "Brysbaert et al. Concreteness Norms" : Return My.Resources.Brysbaert_Concreteness
            Case "Value Lexicon" : Return My.Resources.Value_Lexicon
            Case "Lexicoder Topic Dictionary" : Return My.Resources.Lexicoder_Topic_Dictionary___RIOT
            Case "Agitation-Dejection Dictionary (English Translation)" : Return My.Resources.Agitation_Dejection_Dictionary
            Case "Home Perceptions Dictionary" : Return My.Resources.Home_Perceptions_Dictionary
            Case "Privacy Dictionary" : Return My.Resources.Privacy_Dictionary___RIOT
            Case "Self-talk Dictionary" : Return My.Resources.Self_Talk_Dictionary
            Case "Moral Foundations Dictionary" : Return My.Resources.Moral_Foundations_Dictionary
            Case "Mindfulness Dictionary" : Return My.Resources.Mindfulness_Dictionary
            Case "Aging Stereotypes Dictionary" : Return My.Resources.Age_Stereotypes_Dictionary
            Case "Global Citizen Dictionary" : Return My.Resources.Global_Citizen_Dictionary
        End Select
        ' An unmatched option gets an empty text. ReadDictionary turns that into a dictionary with
        ' no categories and no words, which adds no columns.
        Return ""
    End Function

    ''' <summary>
    ''' The header runs to the line "%%%". The line after it holds a heading for the word column and
    ''' then one category name each, tab-separated, and every further line a word and its value in
    ''' each category. A blank value leaves the word out of that category.
    ''' </summary>
    Private Function ReadDictionary(Name As String, DictionaryText As String) As CodingDictionary
        ' vbCrLf is listed first, so a CR LF pair splits once rather than leaving an empty line. A
        ' lone CR stays inside its line.
        Dim Lines() As String = DictionaryText.Split({vbCrLf, vbLf}, StringSplitOptions.None)
        Dim HeadingRow As Integer = Array.FindIndex(Lines, Function(Line) Line.Trim = "%%%") + 1
        Dim Coding As New CodingDictionary With {.Name = Name, .Words = New Dictionary(Of String, Double?())}
        ' TrimEnd drops trailing tabs, so empty trailing headings create no categories.
        ' "Word<tab>Pos<tab>Neg<tab>" gives Pos and Neg.
        Coding.Categories = Lines(HeadingRow).TrimEnd.Split(CChar(vbTab)).Skip(1).ToArray
        For Each Line In Lines.Skip(HeadingRow + 1)
            Dim Fields() As String = Line.Split(CChar(vbTab))
            ' Blank lines and lines with an empty word field are skipped.
            If Fields(0).Trim = "" Then Continue For
            Dim Values(Coding.Categories.Length - 1) As Double?
            ' Short rows leave later categories Nothing, and extra fields are ignored. With 3
            ' categories, "dog<tab>1" gives {1, Nothing, Nothing}.
            For Category = 1 To Math.Min(Values.Length, Fields.Length - 1)
                ' Invariant culture makes "." the decimal mark. A value that isn't a number throws
                ' FormatException and ends the load.
                If Fields(Category).Trim <> "" Then Values(Category - 1) = Double.Parse(Fields(Category), Globalization.CultureInfo.InvariantCulture)
            Next
            ' The indexer overwrites, so a repeated word, or two words that reduce to the same
            ' form, keeps the later row's values.
            Coding.Words(ReduceWord(Fields(0).Trim.ToUpper)) = Values
        Next
        Return Coding
    End Function

    ''' <summary>
    ''' Porter stemming and lemmatising reduce text and dictionary words alike, so that they match.
    ''' </summary>
    Private Function ReduceWord(Word As String) As String
        ' Stemming wins when both boxes are checked. Results are upper-cased because the
        ' Dictionary and Distinct compare case-sensitively, whatever Option Compare says.
        If PorterStemmerCheckBox.Checked Then Return WordStemmer.StemWord(Word.ToLower).ToUpper
        If LemmaGenCheckBox.Checked Then Return WordLemmatizer.Lemmatize(Word.ToLower).ToUpper
        ' With neither box checked, the word is kept as given. Both callers pass it upper-case.
        Return Word
    End Function

    ''' <summary>
    ''' Any unknown segmentation type, invalid size or unusable split leaves only start 0, so the
    ''' whole text becomes one segment.
    ''' </summary>
    Private Function SegmentText(FileText As String) As List(Of String)
        Dim Words As MatchCollection = Regex.Matches(FileText, WordPattern)
        Dim FirstWords As New List(Of Integer) From {0}
        Dim Size As Integer
        Select Case OutputOptions.TypeOfSegmentation
            Case "RegexSplits"
                ' The matched separator text is dropped, except any captured groups, which
                ' Regex.Split also returns. Pieces with no word are removed.
                Dim Pieces As List(Of String) = Regex.Split(FileText, OutputOptions.SegmentOptionString).Where(Function(Piece) Regex.IsMatch(Piece, WordPattern)).ToList
                If Pieces.Count > 0 Then Return Pieces
            Case "EqualNumSegments"
                If Integer.TryParse(OutputOptions.SegmentOptionString, Size) AndAlso Size > 0 Then
                    For Segment = 1 To Size - 1
                        ' Segment k starts at word k*N\Size, multiplied as Long so it can't
                        ' overflow. With 10 words and Size 3, starts are 0, 3 and 6, giving 3, 3
                        ' and 4 words. With more segments than words, starts repeat and some
                        ' segments are empty.
                        FirstWords.Add(CInt(CLng(Segment) * Words.Count \ Size))
                    Next
                End If
            Case "DesiredSizeSegments"
                If Integer.TryParse(OutputOptions.SegmentOptionString, Size) AndAlso Size > 0 Then
                    ' Starts at every Size-th word. With 10 words and Size 4, starts are 0, 4 and
                    ' 8, giving 4, 4 and 2 words.
                    For FirstWord = Size To Words.Count - 1 Step Size
                        FirstWords.Add(FirstWord)
                    Next
                End If
        End Select
        ' Each cut falls at the start of a word, so a segment keeps the punctuation and line breaks
        ' after its own words.
        Dim Cuts As List(Of Integer) = FirstWords.Select(Function(FirstWord) If(FirstWord < Words.Count, Words(FirstWord).Index, FileText.Length)).ToList
        ' Any text before the first word goes into the first segment rather than being lost.
        Cuts(0) = 0
        ' End marker, so segment k always runs from Cuts(k) to Cuts(k+1).
        Cuts.Add(FileText.Length)
        ' One substring per start. Repeated starts give empty strings, so the segment count always
        ' equals the start count.
        Return Enumerable.Range(0, FirstWords.Count).Select(Function(Segment) FileText.Substring(Cuts(Segment), Cuts(Segment + 1) - Cuts(Segment))).ToList
    End Function

    ''' <summary>
    ''' The figures of one segment, in the order of the output file's columns.
    ''' </summary>
    Private Function SegmentScores(Segment As String, Codings As List(Of CodingDictionary)) As List(Of Double)
        ' Upper-cased so that Distinct and the dictionary lookups ignore case.
        Dim Words As List(Of String) = Regex.Matches(Segment, WordPattern).Cast(Of Match).Select(Function(Word) Word.Value.ToUpper).ToList
        Dim Scores As New List(Of Double)
        ' Six columns: words, unique words, unique/total, mean word length, sentences, words per
        ' sentence. "The cat sat. The dog ran!" gives 6, 5, 0.833, 3, 2 and 3.
        If VariationIndicesCheckbox.Checked Then
            Dim SentenceBreak As String = "[.!?]+"
            ' Line breaks also end sentences when that box is checked. With punctuation ignored as
            ' well, only line breaks do.
            If LinebreakNewSentenceBox.Checked Then SentenceBreak = If(IgnorePunctuationBox.Checked, "[\r\n]+", "[.!?\r\n]+")
            ' Pieces without a word, such as the empty piece after a final ".", are not counted as
            ' sentences.
            Dim Sentences As Integer = Regex.Split(Segment, SentenceBreak).Count(Function(Piece) Regex.IsMatch(Piece, WordPattern))
            Dim UniqueWords As Integer = Words.Distinct.Count
            Scores.AddRange({Words.Count, UniqueWords, Ratio(UniqueWords, Words.Count), Ratio(Words.Sum(Function(Word) Word.Length), Words.Count), Sentences, Ratio(Words.Count, Sentences)})
        End If
        ' Reduced once per segment and shared by every dictionary. The variation columns above use
        ' the unreduced words.
        Dim ReducedWords As List(Of String) = Words.Select(AddressOf ReduceWord).ToList
        For Each Coding In Codings
            CurrentCodingScheme = Coding.Name
            If Coding.Words Is Nothing Then
                ' Any Unicode letter counts. Only A, E, I, O and U are vowels, so Y and accented
                ' letters count as consonants. "Hello" gives 40 and 60.
                Dim Letters As String = New String(Segment.Where(AddressOf Char.IsLetter).ToArray).ToUpper
                Dim Vowels As Integer = Letters.Count(Function(Letter) "AEIOU".IndexOf(Letter) >= 0)
                Scores.AddRange({100 * Ratio(Vowels, Letters.Length), 100 * Ratio(Letters.Length - Vowels, Letters.Length)})
                Continue For
            End If
            ' Two columns per category: the percent of words with a value in it, and the mean of
            ' those values. With 10 words and hits valued 1 and 3, the columns are 20 and 2.
            ' Repeated words count each time.
            For Category = 0 To Coding.Categories.Length - 1
                Dim Hits As Integer = 0
                Dim Total As Double = 0
                Dim Values() As Double? = Nothing
                For Each Word In ReducedWords
                    If Coding.Words.TryGetValue(Word, Values) AndAlso Values(Category).HasValue Then
                        Hits += 1
                        Total += Values(Category).Value
                    End If
                Next
                ' With no hits the mean is reported as 0, the same as a true mean of zero.
                Scores.AddRange({100 * Ratio(Hits, ReducedWords.Count), Ratio(Total, Hits)})
            Next
        Next
        Return Scores
    End Function

    ''' <summary>
    ''' A segment with no words gives 0 rather than a division error.
    ''' </summary>
    Private Function Ratio(Part As Double, Whole As Double) As Double
        ' Covers both empty segments and categories with no hits.
        Return If(Whole = 0, 0, Part / Whole)
    End Function

    ''' <summary>
    ''' Wraps the field in quotes and doubles any inner quote, so a"b becomes "a""b". Commas and
    ''' line breaks then stay inside one CSV field.
    ''' </summary>
    Private Function CsvText(Field As String) As String
        Return """" & Field.Replace("""", """""") & """"
    End Function

End Class
