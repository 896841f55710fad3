<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ButtonDateiauswahl = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ButtonVerschmelzen = New System.Windows.Forms.Button()
        Me.ButtonLoadConvert = New System.Windows.Forms.Button()
        Me.TextBoxDatenfile = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelDatasets = New System.Windows.Forms.Label()
        Me.TextBoxSeperator = New System.Windows.Forms.TextBox()
        Me.LabelFields = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxFieldDefinition = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBoxOutput = New System.Windows.Forms.TextBox()
        Me.ButtonConvert = New System.Windows.Forms.Button()
        Me.ButtonPgnClean = New System.Windows.Forms.Button()
        Me.TextBoxDeckung = New System.Windows.Forms.TextBox()
        Me.LabelDatasets2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ButtonToNet = New System.Windows.Forms.Button()
        Me.ButtonPgnAdd = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ButtonMelt = New System.Windows.Forms.Button()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'ButtonDateiauswahl
        '
        Me.ButtonDateiauswahl.Location = New System.Drawing.Point(222, 12)
        Me.ButtonDateiauswahl.Name = "ButtonDateiauswahl"
        Me.ButtonDateiauswahl.Size = New System.Drawing.Size(94, 23)
        Me.ButtonDateiauswahl.TabIndex = 0
        Me.ButtonDateiauswahl.Text = "<- input file(s)"
        Me.ButtonDateiauswahl.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(16, 200)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 221)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.WordWrap = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(16, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 154)
        Me.ListBox1.TabIndex = 2
        '
        'ButtonVerschmelzen
        '
        Me.ButtonVerschmelzen.Location = New System.Drawing.Point(222, 41)
        Me.ButtonVerschmelzen.Name = "ButtonVerschmelzen"
        Me.ButtonVerschmelzen.Size = New System.Drawing.Size(94, 23)
        Me.ButtonVerschmelzen.TabIndex = 3
        Me.ButtonVerschmelzen.Text = "melt files"
        Me.ButtonVerschmelzen.UseVisualStyleBackColor = True
        '
        'ButtonLoadConvert
        '
        Me.ButtonLoadConvert.Location = New System.Drawing.Point(222, 427)
        Me.ButtonLoadConvert.Name = "ButtonLoadConvert"
        Me.ButtonLoadConvert.Size = New System.Drawing.Size(114, 24)
        Me.ButtonLoadConvert.TabIndex = 4
        Me.ButtonLoadConvert.Text = " ->   convert ->>"
        Me.ButtonLoadConvert.UseVisualStyleBackColor = True
        '
        'TextBoxDatenfile
        '
        Me.TextBoxDatenfile.Location = New System.Drawing.Point(16, 427)
        Me.TextBoxDatenfile.Multiline = True
        Me.TextBoxDatenfile.Name = "TextBoxDatenfile"
        Me.TextBoxDatenfile.Size = New System.Drawing.Size(200, 24)
        Me.TextBoxDatenfile.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "data sets:"
        '
        'LabelDatasets
        '
        Me.LabelDatasets.AutoSize = True
        Me.LabelDatasets.Location = New System.Drawing.Point(78, 178)
        Me.LabelDatasets.Name = "LabelDatasets"
        Me.LabelDatasets.Size = New System.Drawing.Size(0, 15)
        Me.LabelDatasets.TabIndex = 7
        '
        'TextBoxSeperator
        '
        Me.TextBoxSeperator.Location = New System.Drawing.Point(304, 179)
        Me.TextBoxSeperator.Multiline = True
        Me.TextBoxSeperator.Name = "TextBoxSeperator"
        Me.TextBoxSeperator.Size = New System.Drawing.Size(22, 18)
        Me.TextBoxSeperator.TabIndex = 8
        Me.TextBoxSeperator.Text = ";"
        Me.TextBoxSeperator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelFields
        '
        Me.LabelFields.AutoSize = True
        Me.LabelFields.Location = New System.Drawing.Point(194, 178)
        Me.LabelFields.Name = "LabelFields"
        Me.LabelFields.Size = New System.Drawing.Size(0, 15)
        Me.LabelFields.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(132, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "fields"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(222, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "definition"
        '
        'TextBoxFieldDefinition
        '
        Me.TextBoxFieldDefinition.Location = New System.Drawing.Point(222, 250)
        Me.TextBoxFieldDefinition.Multiline = True
        Me.TextBoxFieldDefinition.Name = "TextBoxFieldDefinition"
        Me.TextBoxFieldDefinition.Size = New System.Drawing.Size(114, 81)
        Me.TextBoxFieldDefinition.TabIndex = 13
        Me.TextBoxFieldDefinition.WordWrap = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(342, 202)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(200, 221)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.WordWrap = False
        '
        'TextBoxOutput
        '
        Me.TextBoxOutput.Location = New System.Drawing.Point(342, 427)
        Me.TextBoxOutput.Multiline = True
        Me.TextBoxOutput.Name = "TextBoxOutput"
        Me.TextBoxOutput.Size = New System.Drawing.Size(200, 24)
        Me.TextBoxOutput.TabIndex = 15
        '
        'ButtonConvert
        '
        Me.ButtonConvert.Location = New System.Drawing.Point(222, 337)
        Me.ButtonConvert.Name = "ButtonConvert"
        Me.ButtonConvert.Size = New System.Drawing.Size(114, 24)
        Me.ButtonConvert.TabIndex = 16
        Me.ButtonConvert.Text = "> pgn  convert >>"
        Me.ButtonConvert.UseVisualStyleBackColor = True
        '
        'ButtonPgnClean
        '
        Me.ButtonPgnClean.Location = New System.Drawing.Point(222, 367)
        Me.ButtonPgnClean.Name = "ButtonPgnClean"
        Me.ButtonPgnClean.Size = New System.Drawing.Size(114, 24)
        Me.ButtonPgnClean.TabIndex = 18
        Me.ButtonPgnClean.Text = " > pgn  clean >>"
        Me.ToolTip1.SetToolTip(Me.ButtonPgnClean, resources.GetString("ButtonPgnClean.ToolTip"))
        Me.ButtonPgnClean.UseVisualStyleBackColor = True
        '
        'TextBoxDeckung
        '
        Me.TextBoxDeckung.Location = New System.Drawing.Point(304, 226)
        Me.TextBoxDeckung.Multiline = True
        Me.TextBoxDeckung.Name = "TextBoxDeckung"
        Me.TextBoxDeckung.Size = New System.Drawing.Size(32, 21)
        Me.TextBoxDeckung.TabIndex = 19
        Me.TextBoxDeckung.Text = " 2"
        Me.TextBoxDeckung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelDatasets2
        '
        Me.LabelDatasets2.AutoSize = True
        Me.LabelDatasets2.Location = New System.Drawing.Point(404, 178)
        Me.LabelDatasets2.Name = "LabelDatasets2"
        Me.LabelDatasets2.Size = New System.Drawing.Size(0, 15)
        Me.LabelDatasets2.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(342, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "data sets:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(586, 202)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(162, 219)
        Me.TextBox3.TabIndex = 22
        Me.TextBox3.WordWrap = False
        '
        'ButtonToNet
        '
        Me.ButtonToNet.Location = New System.Drawing.Point(548, 299)
        Me.ButtonToNet.Name = "ButtonToNet"
        Me.ButtonToNet.Size = New System.Drawing.Size(32, 24)
        Me.ButtonToNet.TabIndex = 23
        Me.ButtonToNet.Text = " ->"
        Me.ButtonToNet.UseVisualStyleBackColor = True
        '
        'ButtonPgnAdd
        '
        Me.ButtonPgnAdd.Location = New System.Drawing.Point(222, 397)
        Me.ButtonPgnAdd.Name = "ButtonPgnAdd"
        Me.ButtonPgnAdd.Size = New System.Drawing.Size(114, 24)
        Me.ButtonPgnAdd.TabIndex = 24
        Me.ButtonPgnAdd.Text = " > pgn  add >>"
        Me.ToolTip1.SetToolTip(Me.ButtonPgnAdd, resources.GetString("ButtonPgnAdd.ToolTip"))
        Me.ButtonPgnAdd.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(228, 159)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(43, 19)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Tab"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ButtonMelt
        '
        Me.ButtonMelt.Location = New System.Drawing.Point(222, 200)
        Me.ButtonMelt.Name = "ButtonMelt"
        Me.ButtonMelt.Size = New System.Drawing.Size(114, 24)
        Me.ButtonMelt.TabIndex = 26
        Me.ButtonMelt.Text = "> melt fields >>"
        Me.ButtonMelt.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(228, 178)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(74, 19)
        Me.RadioButton2.TabIndex = 27
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "separator"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 456)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.ButtonMelt)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.ButtonPgnAdd)
        Me.Controls.Add(Me.ButtonToNet)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.LabelDatasets2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxDeckung)
        Me.Controls.Add(Me.ButtonPgnClean)
        Me.Controls.Add(Me.ButtonConvert)
        Me.Controls.Add(Me.TextBoxOutput)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBoxFieldDefinition)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelFields)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxSeperator)
        Me.Controls.Add(Me.LabelDatasets)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxDatenfile)
        Me.Controls.Add(Me.ButtonLoadConvert)
        Me.Controls.Add(Me.ButtonVerschmelzen)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButtonDateiauswahl)
        Me.Name = "Form2"
        Me.Text = "field definition"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents ButtonDateiauswahl As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ButtonVerschmelzen As Button
    Friend WithEvents ButtonLoadConvert As Button
    Friend WithEvents TextBoxDatenfile As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelDatasets As Label
    Friend WithEvents TextBoxSeperator As TextBox
    Friend WithEvents LabelFields As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxFieldDefinition As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBoxOutput As TextBox
    Friend WithEvents ButtonConvert As Button
    Friend WithEvents ButtonPgnClean As Button
    Friend WithEvents TextBoxDeckung As TextBox
    Friend WithEvents LabelDatasets2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ButtonToNet As Button
    Friend WithEvents ButtonPgnAdd As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents ButtonMelt As Button
    Friend WithEvents RadioButton2 As RadioButton
End Class
