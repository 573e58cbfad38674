Imports System.ComponentModel
Imports System.Reflection

' The forms share one X display and OutputOptions is shared state, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module FormTesting
    ''' <summary>
    ''' The DoWorkEventArgs of the last Analyze call.
    ''' </summary>
    Public LastWork As DoWorkEventArgs

    ''' <summary>
    ''' The titles of the dialogs that the last AcceptingDialogs call answered.
    ''' </summary>
    Public AnsweredDialogs As New List(Of String)

    ''' <summary>
    ''' Runs Action while a timer on the same thread answers each modal dialog it opens, message
    ''' boxes and folder browsers alike, with the dialog's accept button.
    ''' </summary>
    Public Sub AcceptingDialogs(Action As Action)
        AnsweredDialogs.Clear()
        Using Answerer As New Timer With {.Interval = 200}
            AddHandler Answerer.Tick, Sub() Application.OpenForms.OfType(Of Form).Where(Function(Dialog) Dialog.Modal).ToList.ForEach(AddressOf Answer)
            Answerer.Start()
            Action()
        End Using
    End Sub

    Private Sub Answer(Dialog As Form)
        AnsweredDialogs.Add(Dialog.Text)
        Dialog.AcceptButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks Analyze and waits until the form comes back, which it does once the message that ends
    ''' the run is answered.
    ''' </summary>
    Public Sub AnalyzeUntilDone(Form As MainForm)
        Form.AnalyzeButton.PerformClick()
        Dim Deadline As Date = Date.Now.AddSeconds(30)
        Do Until Form.AnalyzeButton.Enabled OrElse Date.Now > Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString)).FullName
    End Function

    Public Sub SetField(Form As MainForm, Name As String, Value As Object)
        GetType(MainForm).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Form, Value)
    End Sub

    ''' <summary>
    ''' Writes each text to a file in a new folder and runs the analysis on the entries that
    ''' AnalyzeButton_Click would hand the worker, with that folder for output. Returns the CSV lines.
    ''' </summary>
    Public Function Analyze(Form As MainForm, ParamArray Texts() As String) As String()
        Dim Folder As String = NewFolder()
        Dim FileInformation As New List(Of String)
        For i = 1 To Texts.Length
            File.WriteAllText(Path.Combine(Folder, "file" & i & ".txt"), Texts(i - 1))
            FileInformation.Add("file" & i & ".txt" & vbNewLine & Folder & "\" & "file" & i & ".txt")
        Next
        SetField(Form, "FilesGoHere", Folder & "\")
        LastWork = New DoWorkEventArgs(FileInformation)
        GetType(MainForm).GetMethod("BG_Worker_DoWork", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {Form.BG_Worker, LastWork})
        Return File.ReadAllLines(Directory.GetFiles(Folder, "*.csv").Single)
    End Function

    ''' <summary>
    ''' Each data line as column name -> cell, for output whose cells hold no delimiter.
    ''' </summary>
    Public Function Rows(Lines() As String) As List(Of Dictionary(Of String, String))
        Dim Header() As String = Lines(0).Split(","c).Select(Function(Cell) Cell.Trim(""""c)).ToArray
        Return Lines.Skip(1).Select(Function(Line) Enumerable.Range(0, Header.Length).ToDictionary(Function(i) Header(i), Function(i) Line.Split(","c)(i).Trim(""""c))).ToList
    End Function

    Public Sub CheckOption(Form As MainForm, CodingOption As String)
        Form.ContentCodingCheckedListBox.SetItemChecked(Form.ContentCodingCheckedListBox.Items.IndexOf(CodingOption), True)
    End Sub
End Module
