''' <summary>
''' Tests the analysis end to end on a shown MainForm. Each case either clicks the real folder
''' selection and Analyze buttons while dialogs are answered automatically, or hands text files
''' straight to the worker's DoWork through the Analyze helper, then checks the CSV lines written.
''' Cells are compared as exact strings, so the four-decimal rounding, the quoting and the delimiter
''' are all under test. OutputOptions is shared between tests, so the constructor resets
''' segmentation before every case.
''' </summary>
Public Class AnalysisTests
    Public Sub New()
        OutputOptions.TypeOfSegmentation = "None"
        OutputOptions.SegmentOptionString = ""
    End Sub

    <Fact>
    Public Sub AnalyzeWritesALineForEachCheckedFile()
        Dim Folder As String = NewFolder()
        File.WriteAllText(Path.Combine(Folder, "a.txt"), "The cat sat. The dog ran!")
        File.WriteAllText(Path.Combine(Folder, "b.txt"), "Hello world")
        Using Form As New MainForm
            Form.Show()
            Form.InputFolderBrowser.SelectedPath = Folder
            ' The timer answers the folder browser that SelectFiles opens, then the message that
            ' ends the run.
            AcceptingDialogs(Sub()
                                 Form.SelectFiles.PerformClick()
                                 AnalyzeUntilDone(Form)
                             End Sub)
        End Using
        ' Single also checks that exactly one CSV was written. Data lines are sorted so the check
        ' does not depend on file order.
        Dim Lines() As String = File.ReadAllLines(Directory.GetFiles(Folder, "*.csv").Single)
        ' a.txt has six three-letter words with "The" twice, so 5/6 = 0.8333, in two sentences of
        ' three. b.txt has two five-letter words in one sentence.
        Assert.Equal({"""Filename"",""Segment"",""Word Count"",""Unique Words"",""Type-Token Ratio"",""Average Word Length"",""Sentences"",""Words per Sentence""",
                      """a.txt"",1,6,5,0.8333,3,2,3",
                      """b.txt"",1,2,2,1,5,1,2"}, Lines.Take(1).Concat(Lines.Skip(1).OrderBy(Function(Line) Line)))
    End Sub

    <Fact>
    Public Sub RunThatFailsIsNotReportedAsComplete()
        Dim Folder As String = NewFolder()
        File.WriteAllText(Path.Combine(Folder, "a.txt"), "Some words")
        Using Form As New MainForm
            Form.Show()
            Form.InputFolderBrowser.SelectedPath = Folder
            AcceptingDialogs(Sub() Form.SelectFiles.PerformClick())
            ' Deleting a listed file makes reading it fail mid-run, which must end in the error
            ' message and not the success one.
            File.Delete(Path.Combine(Folder, "a.txt"))
            AcceptingDialogs(Sub() AnalyzeUntilDone(Form))
            Assert.Contains("Something went wrong", AnsweredDialogs)
            Assert.DoesNotContain("What a workout!", AnsweredDialogs)
        End Using
    End Sub

    ''' <summary>
    ''' | marks the segment boundaries in the five-word text. Two equal segments split after "two",
    ''' size 2 gives 2, 2 and 1 words, the regex split drops the period, and an empty count leaves
    ''' one segment.
    ''' </summary>
    <Theory>
    <InlineData("None", "", "One two three. Four five")>
    <InlineData("EqualNumSegments", "2", "One two |three. Four five")>
    <InlineData("DesiredSizeSegments", "2", "One two |three. Four |five")>
    <InlineData("RegexSplits", "\.", "One two three| Four five")>
    <InlineData("EqualNumSegments", "", "One two three. Four five")>
    Public Sub SegmentsFollowTheSegmentationOption(Type As String, Size As String, Segments As String)
        OutputOptions.TypeOfSegmentation = Type
        OutputOptions.SegmentOptionString = Size
        Using Form As New MainForm
            Form.Show()
            Form.IncludeTextCheckbox.Checked = True
            Dim Output = Rows(Analyze(Form, "One two three. Four five"))
            Assert.Equal(Segments.Split("|"c), Output.Select(Function(Row) Row("Text")))
            Assert.Equal(Enumerable.Range(1, Output.Count).Select(Function(i) i.ToString), Output.Select(Function(Row) Row("Segment")))
        End Using
    End Sub

    ''' <summary>
    ''' The period alone gives two sentences. Line breaks give four: "Hi there.", "How are", "you"
    ''' and "Good", with the empty line not counted. Ignoring punctuation leaves the three lines.
    ''' </summary>
    <Theory>
    <InlineData(False, False, "2")>
    <InlineData(True, False, "4")>
    <InlineData(True, True, "3")>
    Public Sub SentencesEndAtPunctuationOrLineBreaks(LinebreakNewSentence As Boolean, IgnorePunctuation As Boolean, Sentences As String)
        Using Form As New MainForm
            Form.Show()
            Form.LinebreakNewSentenceBox.Checked = LinebreakNewSentence
            Form.IgnorePunctuationBox.Checked = IgnorePunctuation
            Assert.Equal(Sentences, Rows(Analyze(Form, "Hi there. How are" & vbCrLf & "you" & vbCrLf & vbCrLf & "Good"))(0)("Sentences"))
        End Using
    End Sub

    ''' <summary>
    ''' Reduced, traced in lower case, "runs" and "running" both become run, while "cried" and
    ''' "cries" become cri when stemmed and cry when lemmatised. One match of four words is 25%, and
    ''' Avg is that word's weight. Without reduction nothing matches.
    ''' </summary>
    <Theory>
    <InlineData(True, False, "25")>
    <InlineData(False, True, "25")>
    <InlineData(False, False, "0")>
    Public Sub CustomDictionaryMatchesReducedWords(PorterStemming As Boolean, Lemmatising As Boolean, Share As String)
        Using Form As New MainForm
            Form.Show()
            Form.PorterStemmerCheckBox.Checked = PorterStemming
            Form.LemmaGenCheckBox.Checked = Lemmatising
            ' As the custom dictionary loader leaves them.
            SetField(Form, "CustomDictionary", ("$NAME: Moods" & vbCrLf & "$AUTHOR: Tester" & vbCrLf & "%%%" & vbCrLf & "Word" & vbTab & "Happy" & vbTab & "Sad" & vbCrLf &
                                               "running" & vbTab & "2" & vbTab & vbCrLf & "cries" & vbTab & vbTab & "1.5").ToUpper)
            SetField(Form, "CustomDictionaryName", "$NAME: MOODS")
            Dim Row = Rows(Analyze(Form, "runs cried and walked"))(0)
            Assert.Equal(Share, Row("MOODS: HAPPY (%)"))
            Assert.Equal(If(Share = "0", "0", "2"), Row("MOODS: HAPPY (Avg)"))
            Assert.Equal(Share, Row("MOODS: SAD (%)"))
            Assert.Equal(If(Share = "0", "0", "1.5"), Row("MOODS: SAD (Avg)"))
        End Using
    End Sub

    <Fact>
    Public Sub EuropeanFormatUsesSemicolonsAndDecimalCommas()
        Using Form As New MainForm
            Form.Show()
            Form.EuroFormatCheckbox.Checked = True
            ' "Hello" and "hello" count as one type, so 2/3 = 0,6667. All three words have five
            ' letters, in one sentence.
            Assert.Equal("""file1.txt"";1;3;2;0,6667;5;1;3", Analyze(Form, "Hello there hello")(1))
        End Using
    End Sub

    <Fact>
    Public Sub TextColumnQuotesTheSegment()
        Using Form As New MainForm
            Form.Show()
            Form.VariationIndicesCheckbox.Checked = False
            Form.IncludeTextCheckbox.Checked = True
            ' The inner quotes are doubled inside the quoted cell.
            Assert.Equal({"""Filename"",""Segment"",""Text""", """file1.txt"",1,""She said """"hi"""", twice"""}, Analyze(Form, "She said ""hi"", twice"))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledRunStopsBeforeTheFirstFile()
        Using Form As New MainForm
            Form.Show()
            ' PerformClick ignores a disabled button. The cancelled run writes only the header and
            ' sets Cancel.
            Form.CancellationButton.Enabled = True
            Form.CancellationButton.PerformClick()
            Assert.Single(Analyze(Form, "Some words"))
            Assert.True(LastWork.Cancel)
        End Using
    End Sub

    <Fact>
    Public Sub FileWithNoWordsGetsZeros()
        Using Form As New MainForm
            Form.Show()
            ' Punctuation without words is no sentence, and every ratio reads 0.
            Assert.Equal("""file1.txt"",1,0,0,0,0,0,0", Analyze(Form, "... !!!")(1))
        End Using
    End Sub

    <Fact>
    Public Sub BuiltInDictionariesAndVowelsScoreTheSegment()
        Using Form As New MainForm
            Form.Show()
            CheckOption(Form, "AFINN Lexicon")
            CheckOption(Form, "Opinion Lexicon")
            CheckOption(Form, "Vowels and Consonants")
            ' Good and love are 2 of 4 words (50%), averaging 3. Bad is 25% at -3. Y counts as a
            ' consonant, giving 6 vowels in 14 letters, which is 42.8571%.
            Dim Row = Rows(Analyze(Form, "Good love, bad day"))(0)
            Assert.Equal("50", Row("AFINN Lexicon: Positive (%)"))
            Assert.Equal("3", Row("AFINN Lexicon: Positive (Avg)"))
            Assert.Equal("25", Row("AFINN Lexicon: Negative (%)"))
            Assert.Equal("-3", Row("AFINN Lexicon: Negative (Avg)"))
            Assert.Equal("1", Row("Opinion Lexicon: Negative (Avg)"))
            Assert.Equal("42.8571", Row("Vowels and Consonants: Vowels (%)"))
            Assert.Equal("57.1429", Row("Vowels and Consonants: Consonants (%)"))
        End Using
    End Sub

    <Fact>
    Public Sub EveryContentCodingOptionGivesItsColumns()
        Using Form As New MainForm
            Form.Show()
            Form.CheckUncheckAllContentCoding.PerformClick()
            Dim Lines() As String = Analyze(Form, "A good day at home with friends.")
            For Each CodingOption As String In Form.ContentCodingCheckedListBox.Items
                Assert.Contains(Lines(0).Split(","c), Function(Column) Column.StartsWith("""" & CodingOption & ": "))
            Next
            ' Equal cell counts show each header column got a value. The text has no commas to
            ' skew the split.
            Assert.Equal(Lines(0).Split(","c).Length, Lines(1).Split(","c).Length)
        End Using
    End Sub
End Class
