<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SegmentOptionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SegmentOptionForm))
        Me.NoSegmentButton = New System.Windows.Forms.RadioButton()
        Me.SegmentSizeButton = New System.Windows.Forms.RadioButton()
        Me.SegmentRegexButton = New System.Windows.Forms.RadioButton()
        Me.EqualSizeSegmentButton = New System.Windows.Forms.RadioButton()
        Me.EqualSizeTextbox = New System.Windows.Forms.TextBox()
        Me.DesiredSizeTextbox = New System.Windows.Forms.TextBox()
        Me.RegexTextbox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'NoSegmentButton
        '
        Me.NoSegmentButton.AutoSize = True
        Me.NoSegmentButton.Location = New System.Drawing.Point(12, 21)
        Me.NoSegmentButton.Name = "NoSegmentButton"
        Me.NoSegmentButton.Size = New System.Drawing.Size(107, 17)
        Me.NoSegmentButton.TabIndex = 0
        Me.NoSegmentButton.TabStop = True
        Me.NoSegmentButton.Text = "No Segmentation"
        Me.NoSegmentButton.UseVisualStyleBackColor = True
        '
        'SegmentSizeButton
        '
        Me.SegmentSizeButton.AutoSize = True
        Me.SegmentSizeButton.Location = New System.Drawing.Point(12, 67)
        Me.SegmentSizeButton.Name = "SegmentSizeButton"
        Me.SegmentSizeButton.Size = New System.Drawing.Size(132, 17)
        Me.SegmentSizeButton.TabIndex = 1
        Me.SegmentSizeButton.TabStop = True
        Me.SegmentSizeButton.Text = "Desired Segment Size:"
        Me.SegmentSizeButton.UseVisualStyleBackColor = True
        '
        'SegmentRegexButton
        '
        Me.SegmentRegexButton.AutoSize = True
        Me.SegmentRegexButton.Location = New System.Drawing.Point(12, 90)
        Me.SegmentRegexButton.Name = "SegmentRegexButton"
        Me.SegmentRegexButton.Size = New System.Drawing.Size(210, 17)
        Me.SegmentRegexButton.TabIndex = 2
        Me.SegmentRegexButton.TabStop = True
        Me.SegmentRegexButton.Text = "Segment Text with Regular Expression:"
        Me.SegmentRegexButton.UseVisualStyleBackColor = True
        '
        'EqualSizeSegmentButton
        '
        Me.EqualSizeSegmentButton.AutoSize = True
        Me.EqualSizeSegmentButton.Location = New System.Drawing.Point(12, 44)
        Me.EqualSizeSegmentButton.Name = "EqualSizeSegmentButton"
        Me.EqualSizeSegmentButton.Size = New System.Drawing.Size(208, 17)
        Me.EqualSizeSegmentButton.TabIndex = 3
        Me.EqualSizeSegmentButton.TabStop = True
        Me.EqualSizeSegmentButton.Text = "Split Files into Equally Sized Segments:"
        Me.EqualSizeSegmentButton.UseVisualStyleBackColor = True
        '
        'EqualSizeTextbox
        '
        Me.EqualSizeTextbox.Location = New System.Drawing.Point(226, 43)
        Me.EqualSizeTextbox.Name = "EqualSizeTextbox"
        Me.EqualSizeTextbox.Size = New System.Drawing.Size(54, 20)
        Me.EqualSizeTextbox.TabIndex = 4
        Me.EqualSizeTextbox.Text = "1"
        Me.EqualSizeTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DesiredSizeTextbox
        '
        Me.DesiredSizeTextbox.Location = New System.Drawing.Point(226, 66)
        Me.DesiredSizeTextbox.Name = "DesiredSizeTextbox"
        Me.DesiredSizeTextbox.Size = New System.Drawing.Size(54, 20)
        Me.DesiredSizeTextbox.TabIndex = 5
        Me.DesiredSizeTextbox.Text = "0"
        Me.DesiredSizeTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RegexTextbox
        '
        Me.RegexTextbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegexTextbox.Location = New System.Drawing.Point(226, 89)
        Me.RegexTextbox.Name = "RegexTextbox"
        Me.RegexTextbox.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.RegexTextbox.Size = New System.Drawing.Size(161, 20)
        Me.RegexTextbox.TabIndex = 6
        Me.RegexTextbox.Text = "\n"
        Me.RegexTextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Segments"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Words per Segment"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(312, 127)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "OK"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'SegmentOptionForm
        '
        Me.AcceptButton = Me.CloseButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 162)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RegexTextbox)
        Me.Controls.Add(Me.DesiredSizeTextbox)
        Me.Controls.Add(Me.EqualSizeTextbox)
        Me.Controls.Add(Me.EqualSizeSegmentButton)
        Me.Controls.Add(Me.SegmentRegexButton)
        Me.Controls.Add(Me.SegmentSizeButton)
        Me.Controls.Add(Me.NoSegmentButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(420, 200)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(420, 200)
        Me.Name = "SegmentOptionForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Segmentation Options"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NoSegmentButton As System.Windows.Forms.RadioButton
    Friend WithEvents SegmentSizeButton As System.Windows.Forms.RadioButton
    Friend WithEvents SegmentRegexButton As System.Windows.Forms.RadioButton
    Friend WithEvents EqualSizeSegmentButton As System.Windows.Forms.RadioButton
    Friend WithEvents EqualSizeTextbox As System.Windows.Forms.TextBox
    Friend WithEvents DesiredSizeTextbox As System.Windows.Forms.TextBox
    Friend WithEvents RegexTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
