<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _Maximum As Double

    ''' <summary>
    ''' Starts empty rather than Nothing, so string calls on it work before a folder is chosen.
    ''' </summary>
    Private FilesAreInHere As String = ""
    ''' <summary>
    ''' Starts as an empty string, like FilesAreInHere.
    ''' </summary>
    Private FilesGoHere As String = ""
    ''' <summary>
    ''' Taken again by AnalyzeButton_Click before each run, so the output file carries the day of
    ''' its run; the yyyy-MM-dd pattern makes these dates sort correctly as text.
    ''' </summary>
    Dim fileDateTime As String = DateTime.Now.ToString("yyyy-MM-dd")
    ''' <summary>
    ''' Three line breaks; vbNewLine is CR LF, so this is six characters.
    ''' </summary>
    Dim LineDropString As String = vbNewLine & vbNewLine & vbNewLine

    ''' <summary>
    ''' The custom dictionary fields all start as empty strings rather than Nothing, and
    ''' CustomDictionaryWidth is kept as text, not as a number.
    ''' </summary>
    Dim CustomDictionary As String = ""
    Dim CustomDictionaryName As String = ""
    Dim CustomDictionaryAuthor As String = ""
    Dim CustomDictionaryWidth As String = ""

    Dim CurrentFileBeingProcessed As String = ""
    Dim CurrentCodingScheme As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control is Nothing until it
    ''' assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' InitializeComponent never assigns components here, so it can stay Nothing and this
            ' check is needed. When disposing is False, other managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.InputFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.SelectFiles = New System.Windows.Forms.Button()
        Me.FilesToInvestigateCheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.CheckUncheckAllButton = New System.Windows.Forms.Button()
        Me.AnalyzeButton = New System.Windows.Forms.Button()
        Me.BG_Worker = New System.ComponentModel.BackgroundWorker()
        Me.AboutButton = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.LinebreakNewSentenceBox = New System.Windows.Forms.CheckBox()
        Me.IgnorePunctuationBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OutputFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContentCodingCheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.CancellationButton = New System.Windows.Forms.Button()
        Me.PorterStemmerCheckBox = New System.Windows.Forms.CheckBox()
        Me.VariationIndicesCheckbox = New System.Windows.Forms.CheckBox()
        Me.LemmaGenCheckBox = New System.Windows.Forms.CheckBox()
        Me.OptionBox = New System.Windows.Forms.GroupBox()
        Me.SegmentationButton = New System.Windows.Forms.Button()
        Me.EuroFormatCheckbox = New System.Windows.Forms.CheckBox()
        Me.CustomCodingCheckbox = New System.Windows.Forms.CheckBox()
        Me.PickCustomDictionaryDialog = New System.Windows.Forms.OpenFileDialog()
        Me.CustomDictionaryLabel = New System.Windows.Forms.Label()
        Me.CheckUncheckAllContentCoding = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusStripFilenameLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContentCodingName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.IncludeTextCheckbox = New System.Windows.Forms.CheckBox()
        Me.OptionBox.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'InputFolderBrowser
        '
        Me.InputFolderBrowser.Description = "Select your input folder..."
        Me.InputFolderBrowser.ShowNewFolderButton = False
        '
        'SelectFiles
        '
        Me.SelectFiles.Location = New System.Drawing.Point(40, 344)
        Me.SelectFiles.Name = "SelectFiles"
        Me.SelectFiles.Size = New System.Drawing.Size(142, 23)
        Me.SelectFiles.TabIndex = 2
        Me.SelectFiles.Text = "Select Folder..."
        Me.SelectFiles.UseVisualStyleBackColor = True
        '
        'FilesToInvestigateCheckedListBox
        '
        Me.FilesToInvestigateCheckedListBox.CheckOnClick = True
        Me.FilesToInvestigateCheckedListBox.FormattingEnabled = True
        Me.FilesToInvestigateCheckedListBox.HorizontalScrollbar = True
        Me.FilesToInvestigateCheckedListBox.Location = New System.Drawing.Point(30, 27)
        Me.FilesToInvestigateCheckedListBox.Name = "FilesToInvestigateCheckedListBox"
        Me.FilesToInvestigateCheckedListBox.Size = New System.Drawing.Size(329, 289)
        Me.FilesToInvestigateCheckedListBox.TabIndex = 1
        '
        'CheckUncheckAllButton
        '
        Me.CheckUncheckAllButton.Location = New System.Drawing.Point(205, 344)
        Me.CheckUncheckAllButton.Name = "CheckUncheckAllButton"
        Me.CheckUncheckAllButton.Size = New System.Drawing.Size(142, 23)
        Me.CheckUncheckAllButton.TabIndex = 3
        Me.CheckUncheckAllButton.Text = "Select / Unselect All"
        Me.CheckUncheckAllButton.UseVisualStyleBackColor = True
        '
        'AnalyzeButton
        '
        Me.AnalyzeButton.Location = New System.Drawing.Point(774, 27)
        Me.AnalyzeButton.Name = "AnalyzeButton"
        Me.AnalyzeButton.Size = New System.Drawing.Size(177, 23)
        Me.AnalyzeButton.TabIndex = 7
        Me.AnalyzeButton.Text = "Analyze!"
        Me.AnalyzeButton.UseVisualStyleBackColor = True
        '
        'BG_Worker
        '
        Me.BG_Worker.WorkerReportsProgress = True
        Me.BG_Worker.WorkerSupportsCancellation = True
        '
        'AboutButton
        '
        Me.AboutButton.Location = New System.Drawing.Point(774, 85)
        Me.AboutButton.Name = "AboutButton"
        Me.AboutButton.Size = New System.Drawing.Size(177, 23)
        Me.AboutButton.TabIndex = 9
        Me.AboutButton.Text = "About"
        Me.AboutButton.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 382)
        Me.ProgressBar1.MarqueeAnimationSpeed = 10000
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(970, 23)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 5
        '
        'LinebreakNewSentenceBox
        '
        Me.LinebreakNewSentenceBox.AutoSize = True
        Me.LinebreakNewSentenceBox.Location = New System.Drawing.Point(13, 112)
        Me.LinebreakNewSentenceBox.Name = "LinebreakNewSentenceBox"
        Me.LinebreakNewSentenceBox.Size = New System.Drawing.Size(153, 17)
        Me.LinebreakNewSentenceBox.TabIndex = 12
        Me.LinebreakNewSentenceBox.Text = "Linebreak is new sentence"
        Me.LinebreakNewSentenceBox.UseVisualStyleBackColor = True
        '
        'IgnorePunctuationBox
        '
        Me.IgnorePunctuationBox.AutoSize = True
        Me.IgnorePunctuationBox.Enabled = False
        Me.IgnorePunctuationBox.Location = New System.Drawing.Point(13, 135)
        Me.IgnorePunctuationBox.Name = "IgnorePunctuationBox"
        Me.IgnorePunctuationBox.Size = New System.Drawing.Size(115, 17)
        Me.IgnorePunctuationBox.TabIndex = 13
        Me.IgnorePunctuationBox.Text = "Ignore punctuation"
        Me.IgnorePunctuationBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Files to Investigate:"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'OutputFolderBrowser
        '
        Me.OutputFolderBrowser.Description = "Select your output folder..."
        '
        'ContentCodingCheckedListBox
        '
        Me.ContentCodingCheckedListBox.CheckOnClick = True
        Me.ContentCodingCheckedListBox.FormattingEnabled = True
        Me.ContentCodingCheckedListBox.Location = New System.Drawing.Point(392, 27)
        Me.ContentCodingCheckedListBox.Name = "ContentCodingCheckedListBox"
        Me.ContentCodingCheckedListBox.ScrollAlwaysVisible = True
        Me.ContentCodingCheckedListBox.Size = New System.Drawing.Size(347, 289)
        Me.ContentCodingCheckedListBox.Sorted = True
        Me.ContentCodingCheckedListBox.TabIndex = 4
        '
        'CancellationButton
        '
        Me.CancellationButton.Enabled = False
        Me.CancellationButton.Location = New System.Drawing.Point(774, 56)
        Me.CancellationButton.Name = "CancellationButton"
        Me.CancellationButton.Size = New System.Drawing.Size(177, 23)
        Me.CancellationButton.TabIndex = 8
        Me.CancellationButton.Text = "Cancel"
        Me.CancellationButton.UseVisualStyleBackColor = True
        '
        'PorterStemmerCheckBox
        '
        Me.PorterStemmerCheckBox.AutoSize = True
        Me.PorterStemmerCheckBox.Location = New System.Drawing.Point(13, 181)
        Me.PorterStemmerCheckBox.Name = "PorterStemmerCheckBox"
        Me.PorterStemmerCheckBox.Size = New System.Drawing.Size(149, 17)
        Me.PorterStemmerCheckBox.TabIndex = 15
        Me.PorterStemmerCheckBox.Text = "Porter Stemming Algorithm"
        Me.PorterStemmerCheckBox.UseVisualStyleBackColor = True
        '
        'VariationIndicesCheckbox
        '
        Me.VariationIndicesCheckbox.AutoSize = True
        Me.VariationIndicesCheckbox.Checked = True
        Me.VariationIndicesCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VariationIndicesCheckbox.Location = New System.Drawing.Point(13, 89)
        Me.VariationIndicesCheckbox.Name = "VariationIndicesCheckbox"
        Me.VariationIndicesCheckbox.Size = New System.Drawing.Size(154, 17)
        Me.VariationIndicesCheckbox.TabIndex = 11
        Me.VariationIndicesCheckbox.Text = "Variation and Word Indices"
        Me.VariationIndicesCheckbox.UseVisualStyleBackColor = True
        '
        'LemmaGenCheckBox
        '
        Me.LemmaGenCheckBox.AutoSize = True
        Me.LemmaGenCheckBox.Location = New System.Drawing.Point(13, 158)
        Me.LemmaGenCheckBox.Name = "LemmaGenCheckBox"
        Me.LemmaGenCheckBox.Size = New System.Drawing.Size(174, 17)
        Me.LemmaGenCheckBox.TabIndex = 14
        Me.LemmaGenCheckBox.Text = "LemmaGen Lemmatisation v3.0"
        Me.LemmaGenCheckBox.UseVisualStyleBackColor = True
        '
        'OptionBox
        '
        Me.OptionBox.Controls.Add(Me.IncludeTextCheckbox)
        Me.OptionBox.Controls.Add(Me.SegmentationButton)
        Me.OptionBox.Controls.Add(Me.EuroFormatCheckbox)
        Me.OptionBox.Controls.Add(Me.VariationIndicesCheckbox)
        Me.OptionBox.Controls.Add(Me.PorterStemmerCheckBox)
        Me.OptionBox.Controls.Add(Me.LinebreakNewSentenceBox)
        Me.OptionBox.Controls.Add(Me.IgnorePunctuationBox)
        Me.OptionBox.Controls.Add(Me.LemmaGenCheckBox)
        Me.OptionBox.Location = New System.Drawing.Point(766, 114)
        Me.OptionBox.Name = "OptionBox"
        Me.OptionBox.Size = New System.Drawing.Size(191, 256)
        Me.OptionBox.TabIndex = 16
        Me.OptionBox.TabStop = False
        Me.OptionBox.Text = "Processing Options"
        '
        'SegmentationButton
        '
        Me.SegmentationButton.Location = New System.Drawing.Point(11, 30)
        Me.SegmentationButton.Name = "SegmentationButton"
        Me.SegmentationButton.Size = New System.Drawing.Size(174, 23)
        Me.SegmentationButton.TabIndex = 19
        Me.SegmentationButton.Text = "Segmentation Options"
        Me.SegmentationButton.UseVisualStyleBackColor = True
        '
        'EuroFormatCheckbox
        '
        Me.EuroFormatCheckbox.AutoSize = True
        Me.EuroFormatCheckbox.Location = New System.Drawing.Point(13, 218)
        Me.EuroFormatCheckbox.Name = "EuroFormatCheckbox"
        Me.EuroFormatCheckbox.Size = New System.Drawing.Size(153, 17)
        Me.EuroFormatCheckbox.TabIndex = 18
        Me.EuroFormatCheckbox.Text = "Output in European Format"
        Me.EuroFormatCheckbox.UseVisualStyleBackColor = True
        '
        'CustomCodingCheckbox
        '
        Me.CustomCodingCheckbox.AutoSize = True
        Me.CustomCodingCheckbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomCodingCheckbox.Location = New System.Drawing.Point(392, 322)
        Me.CustomCodingCheckbox.Name = "CustomCodingCheckbox"
        Me.CustomCodingCheckbox.Size = New System.Drawing.Size(166, 20)
        Me.CustomCodingCheckbox.TabIndex = 5
        Me.CustomCodingCheckbox.Text = "Use Custom Dictionary:"
        Me.CustomCodingCheckbox.UseVisualStyleBackColor = True
        '
        'PickCustomDictionaryDialog
        '
        Me.PickCustomDictionaryDialog.DefaultExt = "txt"
        Me.PickCustomDictionaryDialog.FileName = "Custom Dictionary File"
        Me.PickCustomDictionaryDialog.Title = "Choose a Custom Dictionary File..."
        '
        'CustomDictionaryLabel
        '
        Me.CustomDictionaryLabel.AutoEllipsis = True
        Me.CustomDictionaryLabel.BackColor = System.Drawing.SystemColors.ControlDark
        Me.CustomDictionaryLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomDictionaryLabel.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.CustomDictionaryLabel.Location = New System.Drawing.Point(392, 347)
        Me.CustomDictionaryLabel.Name = "CustomDictionaryLabel"
        Me.CustomDictionaryLabel.Size = New System.Drawing.Size(166, 20)
        Me.CustomDictionaryLabel.TabIndex = 18
        Me.CustomDictionaryLabel.Text = "None..."
        Me.CustomDictionaryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckUncheckAllContentCoding
        '
        Me.CheckUncheckAllContentCoding.Location = New System.Drawing.Point(575, 344)
        Me.CheckUncheckAllContentCoding.Name = "CheckUncheckAllContentCoding"
        Me.CheckUncheckAllContentCoding.Size = New System.Drawing.Size(152, 23)
        Me.CheckUncheckAllContentCoding.TabIndex = 6
        Me.CheckUncheckAllContentCoding.Text = "Select / Unselect All"
        Me.CheckUncheckAllContentCoding.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(392, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 20)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Content Coding Options:"
        Me.Label2.UseCompatibleTextRendering = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStripFilenameLabel, Me.ContentCodingName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 410)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 0
        '
        'StatusStripFilenameLabel
        '
        Me.StatusStripFilenameLabel.Name = "StatusStripFilenameLabel"
        Me.StatusStripFilenameLabel.Size = New System.Drawing.Size(145, 17)
        Me.StatusStripFilenameLabel.Text = "   Waiting to process text..."
        Me.StatusStripFilenameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContentCodingName
        '
        Me.ContentCodingName.Name = "ContentCodingName"
        Me.ContentCodingName.Size = New System.Drawing.Size(0, 17)
        '
        'IncludeTextCheckbox
        '
        Me.IncludeTextCheckbox.AutoSize = True
        Me.IncludeTextCheckbox.Location = New System.Drawing.Point(13, 66)
        Me.IncludeTextCheckbox.Name = "IncludeTextCheckbox"
        Me.IncludeTextCheckbox.Size = New System.Drawing.Size(161, 17)
        Me.IncludeTextCheckbox.TabIndex = 20
        Me.IncludeTextCheckbox.Text = "Include Text with Output File"
        Me.IncludeTextCheckbox.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AccessibleDescription = "RIOT Scan is free software that processes multiple text files. RIOT Scan then co" &
    "mputes several indices of language and, optionally, does content coding as well."
        Me.AccessibleName = "RIOT Scan"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 432)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CheckUncheckAllContentCoding)
        Me.Controls.Add(Me.CustomDictionaryLabel)
        Me.Controls.Add(Me.CustomCodingCheckbox)
        Me.Controls.Add(Me.OptionBox)
        Me.Controls.Add(Me.CancellationButton)
        Me.Controls.Add(Me.ContentCodingCheckedListBox)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.AboutButton)
        Me.Controls.Add(Me.AnalyzeButton)
        Me.Controls.Add(Me.CheckUncheckAllButton)
        Me.Controls.Add(Me.FilesToInvestigateCheckedListBox)
        Me.Controls.Add(Me.SelectFiles)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 470)
        Me.MinimumSize = New System.Drawing.Size(1000, 470)
        Me.Name = "MainForm"
        Me.Text = "RIOT Scan"
        Me.OptionBox.ResumeLayout(False)
        Me.OptionBox.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Each control is assigned in InitializeComponent, and that assignment is what wires any
    ''' Handles clauses. InputFolderBrowser hides the New Folder button, while OutputFolderBrowser
    ''' keeps it.
    ''' </summary>
    Friend WithEvents InputFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SelectFiles As System.Windows.Forms.Button
    ''' <summary>
    ''' With CheckOnClick set, one click toggles an item's check instead of first selecting it.
    ''' </summary>
    Friend WithEvents FilesToInvestigateCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckUncheckAllButton As System.Windows.Forms.Button
    Friend WithEvents AnalyzeButton As System.Windows.Forms.Button
    ''' <summary>
    ''' ReportProgress and CancelAsync on this worker depend on the two flags set True in
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents BG_Worker As System.ComponentModel.BackgroundWorker

    Friend WithEvents AboutButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Step is 1, so each PerformStep call advances the bar by one toward its Maximum.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LinebreakNewSentenceBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Starts disabled, so it cannot be ticked until code enables it.
    ''' </summary>
    Friend WithEvents IgnorePunctuationBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OutputFolderBrowser As FolderBrowserDialog
    ''' <summary>
    ''' Sorted is True, so item indices follow alphabetical order rather than the order items were
    ''' added.
    ''' </summary>
    Friend WithEvents ContentCodingCheckedListBox As CheckedListBox
    ''' <summary>
    ''' Starts disabled.
    ''' </summary>
    Friend WithEvents CancellationButton As Button
    Friend WithEvents PorterStemmerCheckBox As CheckBox
    ''' <summary>
    ''' The only option checkbox that starts checked.
    ''' </summary>
    Friend WithEvents VariationIndicesCheckbox As CheckBox
    Friend WithEvents LemmaGenCheckBox As CheckBox
    Friend WithEvents OptionBox As GroupBox
    Friend WithEvents CustomCodingCheckbox As CheckBox
    ''' <summary>
    ''' DefaultExt "txt" is appended when a typed file name has no extension.
    ''' </summary>
    Friend WithEvents PickCustomDictionaryDialog As OpenFileDialog
    Friend WithEvents CustomDictionaryLabel As Label
    Friend WithEvents CheckUncheckAllContentCoding As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusStripFilenameLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Starts with no text and zero width.
    ''' </summary>
    Friend WithEvents ContentCodingName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EuroFormatCheckbox As CheckBox
    Friend WithEvents SegmentationButton As Button
    Friend WithEvents IncludeTextCheckbox As CheckBox

End Class
