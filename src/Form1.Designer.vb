<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDestinationFolder = New System.Windows.Forms.TextBox()
        Me.CmdBrowse = New System.Windows.Forms.Button()
        Me.cmdClean = New System.Windows.Forms.Button()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.cmdDeselectAll = New System.Windows.Forms.Button()
        Me.cmdSelectall = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(11, 116)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(147, 531)
        Me.CheckedListBox1.TabIndex = 0
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(176, 116)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(455, 531)
        Me.RichTextBox1.TabIndex = 5
        Me.RichTextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(74, 742)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Deselect all"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 742)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Select all"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(268, 742)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Organize selected"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(561, 742)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Stop"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Destination folder"
        '
        'TxtDestinationFolder
        '
        Me.TxtDestinationFolder.Location = New System.Drawing.Point(157, 40)
        Me.TxtDestinationFolder.Name = "TxtDestinationFolder"
        Me.TxtDestinationFolder.Size = New System.Drawing.Size(380, 22)
        Me.TxtDestinationFolder.TabIndex = 11
        '
        'CmdBrowse
        '
        Me.CmdBrowse.BackgroundImage = My.Resources.Resources.browse2
        Me.CmdBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdBrowse.Location = New System.Drawing.Point(543, 12)
        Me.CmdBrowse.Name = "CmdBrowse"
        Me.CmdBrowse.Size = New System.Drawing.Size(83, 82)
        Me.CmdBrowse.TabIndex = 12
        Me.CmdBrowse.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdBrowse.UseVisualStyleBackColor = True
        '
        'cmdClean
        '
        Me.cmdClean.BackgroundImage = My.Resources.Resources.import_green_button
        Me.cmdClean.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdClean.Location = New System.Drawing.Point(296, 665)
        Me.cmdClean.Name = "cmdClean"
        Me.cmdClean.Size = New System.Drawing.Size(75, 70)
        Me.cmdClean.TabIndex = 4
        Me.cmdClean.UseVisualStyleBackColor = True
        '
        'cmdStop
        '
        Me.cmdStop.BackgroundImage = My.Resources.Resources.offbutton
        Me.cmdStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdStop.Location = New System.Drawing.Point(543, 665)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(75, 70)
        Me.cmdStop.TabIndex = 3
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'cmdDeselectAll
        '
        Me.cmdDeselectAll.BackgroundImage = My.Resources.Resources.deselect_button
        Me.cmdDeselectAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdDeselectAll.Location = New System.Drawing.Point(82, 665)
        Me.cmdDeselectAll.Name = "cmdDeselectAll"
        Me.cmdDeselectAll.Size = New System.Drawing.Size(76, 70)
        Me.cmdDeselectAll.TabIndex = 2
        Me.cmdDeselectAll.UseVisualStyleBackColor = True
        '
        'cmdSelectall
        '
        Me.cmdSelectall.BackgroundImage = My.Resources.Resources.select_all
        Me.cmdSelectall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdSelectall.Location = New System.Drawing.Point(11, 665)
        Me.cmdSelectall.Name = "cmdSelectall"
        Me.cmdSelectall.Size = New System.Drawing.Size(65, 70)
        Me.cmdSelectall.TabIndex = 1
        Me.cmdSelectall.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 774)
        Me.Controls.Add(Me.CmdBrowse)
        Me.Controls.Add(Me.TxtDestinationFolder)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.cmdClean)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdDeselectAll)
        Me.Controls.Add(Me.cmdSelectall)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Desktop orgenizer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdSelectall As System.Windows.Forms.Button
    Friend WithEvents cmdDeselectAll As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents cmdClean As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtDestinationFolder As System.Windows.Forms.TextBox
    Friend WithEvents CmdBrowse As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
