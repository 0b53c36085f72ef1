<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cSteam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cSteam))
        Me.Main = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GPL3 = New System.Windows.Forms.PictureBox()
        Me.Clip2 = New System.Windows.Forms.PictureBox()
        Me.Clip1 = New System.Windows.Forms.PictureBox()
        Me.TaskGroup = New System.Windows.Forms.GroupBox()
        Me.Help = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Clip3 = New System.Windows.Forms.PictureBox()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.filename2 = New System.Windows.Forms.TextBox()
        Me.quote4 = New System.Windows.Forms.TextBox()
        Me.quote3 = New System.Windows.Forms.TextBox()
        Me.filepath1 = New System.Windows.Forms.TextBox()
        Me.quote2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.xcopyBox = New System.Windows.Forms.TextBox()
        Me.quote1 = New System.Windows.Forms.TextBox()
        Me.generateButton = New System.Windows.Forms.Button()
        Me.taskButton = New System.Windows.Forms.Button()
        Me.Play1 = New System.Windows.Forms.PictureBox()
        Me.Play2 = New System.Windows.Forms.PictureBox()
        Me.steamsound = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Browse2 = New System.Windows.Forms.Button()
        Me.ReplaceButton = New System.Windows.Forms.Button()
        Me.customsound = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Browse1 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Main.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GPL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clip2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TaskGroup.SuspendLayout()
        CType(Me.Clip3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Play1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Play2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main
        '
        Me.Main.Controls.Add(Me.TabPage1)
        Me.Main.Controls.Add(Me.TabPage2)
        Me.Main.Controls.Add(Me.TabPage3)
        Me.Main.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.Main.Location = New System.Drawing.Point(7, 2)
        Me.Main.Name = "Main"
        Me.Main.SelectedIndex = 0
        Me.Main.Size = New System.Drawing.Size(471, 419)
        Me.Main.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GPL3)
        Me.TabPage1.Controls.Add(Me.Clip2)
        Me.TabPage1.Controls.Add(Me.Clip1)
        Me.TabPage1.Controls.Add(Me.TaskGroup)
        Me.TabPage1.Controls.Add(Me.Play1)
        Me.TabPage1.Controls.Add(Me.Play2)
        Me.TabPage1.Controls.Add(Me.steamsound)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Browse2)
        Me.TabPage1.Controls.Add(Me.ReplaceButton)
        Me.TabPage1.Controls.Add(Me.customsound)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Browse1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(463, 393)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GPL3
        '
        Me.GPL3.BackgroundImage = CType(resources.GetObject("GPL3.BackgroundImage"), System.Drawing.Image)
        Me.GPL3.Location = New System.Drawing.Point(179, 159)
        Me.GPL3.Name = "GPL3"
        Me.GPL3.Size = New System.Drawing.Size(127, 51)
        Me.GPL3.TabIndex = 2
        Me.GPL3.TabStop = False
        '
        'Clip2
        '
        Me.Clip2.BackgroundImage = CType(resources.GetObject("Clip2.BackgroundImage"), System.Drawing.Image)
        Me.Clip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Clip2.Location = New System.Drawing.Point(429, 96)
        Me.Clip2.Name = "Clip2"
        Me.Clip2.Size = New System.Drawing.Size(28, 29)
        Me.Clip2.TabIndex = 18
        Me.Clip2.TabStop = False
        '
        'Clip1
        '
        Me.Clip1.BackgroundImage = CType(resources.GetObject("Clip1.BackgroundImage"), System.Drawing.Image)
        Me.Clip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Clip1.Location = New System.Drawing.Point(429, 3)
        Me.Clip1.Name = "Clip1"
        Me.Clip1.Size = New System.Drawing.Size(28, 29)
        Me.Clip1.TabIndex = 17
        Me.Clip1.TabStop = False
        '
        'TaskGroup
        '
        Me.TaskGroup.Controls.Add(Me.Help)
        Me.TaskGroup.Controls.Add(Me.Label4)
        Me.TaskGroup.Controls.Add(Me.Clip3)
        Me.TaskGroup.Controls.Add(Me.saveButton)
        Me.TaskGroup.Controls.Add(Me.Label3)
        Me.TaskGroup.Controls.Add(Me.TextBox9)
        Me.TaskGroup.Controls.Add(Me.filename2)
        Me.TaskGroup.Controls.Add(Me.quote4)
        Me.TaskGroup.Controls.Add(Me.quote3)
        Me.TaskGroup.Controls.Add(Me.filepath1)
        Me.TaskGroup.Controls.Add(Me.quote2)
        Me.TaskGroup.Controls.Add(Me.Label6)
        Me.TaskGroup.Controls.Add(Me.xcopyBox)
        Me.TaskGroup.Controls.Add(Me.quote1)
        Me.TaskGroup.Controls.Add(Me.generateButton)
        Me.TaskGroup.Controls.Add(Me.taskButton)
        Me.TaskGroup.Location = New System.Drawing.Point(3, 216)
        Me.TaskGroup.Name = "TaskGroup"
        Me.TaskGroup.Size = New System.Drawing.Size(457, 171)
        Me.TaskGroup.TabIndex = 16
        Me.TaskGroup.TabStop = False
        Me.TaskGroup.Text = "Task Scheduler"
        '
        'Help
        '
        Me.Help.AutoSize = True
        Me.Help.Location = New System.Drawing.Point(364, 64)
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(82, 17)
        Me.Help.TabIndex = 34
        Me.Help.Text = "Show guide"
        Me.Help.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(413, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Click ""Generate"" after you've selected your custom sound and replaced the IM soun" & _
    "d."
        '
        'Clip3
        '
        Me.Clip3.BackgroundImage = CType(resources.GetObject("Clip3.BackgroundImage"), System.Drawing.Image)
        Me.Clip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Clip3.Location = New System.Drawing.Point(418, 100)
        Me.Clip3.Name = "Clip3"
        Me.Clip3.Size = New System.Drawing.Size(28, 29)
        Me.Clip3.TabIndex = 19
        Me.Clip3.TabStop = False
        '
        'saveButton
        '
        Me.saveButton.Location = New System.Drawing.Point(285, 103)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(75, 26)
        Me.saveButton.TabIndex = 33
        Me.saveButton.Text = "Save"
        Me.saveButton.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(415, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "/Y"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(11, 135)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(435, 20)
        Me.TextBox9.TabIndex = 31
        '
        'filename2
        '
        Me.filename2.Location = New System.Drawing.Point(22, 106)
        Me.filename2.Name = "filename2"
        Me.filename2.Size = New System.Drawing.Size(165, 20)
        Me.filename2.TabIndex = 30
        '
        'quote4
        '
        Me.quote4.Location = New System.Drawing.Point(186, 106)
        Me.quote4.Name = "quote4"
        Me.quote4.ReadOnly = True
        Me.quote4.Size = New System.Drawing.Size(12, 20)
        Me.quote4.TabIndex = 29
        Me.quote4.Text = """ "
        '
        'quote3
        '
        Me.quote3.Location = New System.Drawing.Point(11, 106)
        Me.quote3.Name = "quote3"
        Me.quote3.ReadOnly = True
        Me.quote3.Size = New System.Drawing.Size(12, 20)
        Me.quote3.TabIndex = 28
        Me.quote3.Text = """"
        '
        'filepath1
        '
        Me.filepath1.Location = New System.Drawing.Point(22, 80)
        Me.filepath1.Name = "filepath1"
        Me.filepath1.Size = New System.Drawing.Size(165, 20)
        Me.filepath1.TabIndex = 27
        '
        'quote2
        '
        Me.quote2.Location = New System.Drawing.Point(186, 80)
        Me.quote2.Name = "quote2"
        Me.quote2.ReadOnly = True
        Me.quote2.Size = New System.Drawing.Size(12, 20)
        Me.quote2.TabIndex = 26
        Me.quote2.Text = """ "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(246, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 13)
        Me.Label6.TabIndex = 25
        '
        'xcopyBox
        '
        Me.xcopyBox.Location = New System.Drawing.Point(11, 54)
        Me.xcopyBox.Name = "xcopyBox"
        Me.xcopyBox.ReadOnly = True
        Me.xcopyBox.Size = New System.Drawing.Size(117, 20)
        Me.xcopyBox.TabIndex = 22
        Me.xcopyBox.Text = "xcopy "
        '
        'quote1
        '
        Me.quote1.Location = New System.Drawing.Point(11, 80)
        Me.quote1.Name = "quote1"
        Me.quote1.ReadOnly = True
        Me.quote1.Size = New System.Drawing.Size(12, 20)
        Me.quote1.TabIndex = 20
        Me.quote1.Text = """"
        '
        'generateButton
        '
        Me.generateButton.Location = New System.Drawing.Point(204, 104)
        Me.generateButton.Name = "generateButton"
        Me.generateButton.Size = New System.Drawing.Size(75, 25)
        Me.generateButton.TabIndex = 19
        Me.generateButton.Text = "Generate"
        Me.generateButton.UseVisualStyleBackColor = True
        '
        'taskButton
        '
        Me.taskButton.Location = New System.Drawing.Point(204, 64)
        Me.taskButton.Name = "taskButton"
        Me.taskButton.Size = New System.Drawing.Size(156, 36)
        Me.taskButton.TabIndex = 7
        Me.taskButton.Text = "Add IM Sound to Task Scheduler"
        Me.taskButton.UseVisualStyleBackColor = True
        '
        'Play1
        '
        Me.Play1.BackgroundImage = CType(resources.GetObject("Play1.BackgroundImage"), System.Drawing.Image)
        Me.Play1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Play1.Location = New System.Drawing.Point(92, 73)
        Me.Play1.Name = "Play1"
        Me.Play1.Size = New System.Drawing.Size(34, 29)
        Me.Play1.TabIndex = 15
        Me.Play1.TabStop = False
        '
        'Play2
        '
        Me.Play2.BackgroundImage = CType(resources.GetObject("Play2.BackgroundImage"), System.Drawing.Image)
        Me.Play2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Play2.Location = New System.Drawing.Point(92, 168)
        Me.Play2.Name = "Play2"
        Me.Play2.Size = New System.Drawing.Size(34, 29)
        Me.Play2.TabIndex = 14
        Me.Play2.TabStop = False
        '
        'steamsound
        '
        Me.steamsound.Location = New System.Drawing.Point(11, 128)
        Me.steamsound.Name = "steamsound"
        Me.steamsound.ReadOnly = True
        Me.steamsound.Size = New System.Drawing.Size(446, 20)
        Me.steamsound.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Steam\Friends\Message.wav"
        '
        'Browse2
        '
        Me.Browse2.Location = New System.Drawing.Point(11, 168)
        Me.Browse2.Name = "Browse2"
        Me.Browse2.Size = New System.Drawing.Size(75, 29)
        Me.Browse2.TabIndex = 4
        Me.Browse2.Text = "Browse"
        Me.Browse2.UseVisualStyleBackColor = True
        '
        'ReplaceButton
        '
        Me.ReplaceButton.Location = New System.Drawing.Point(340, 168)
        Me.ReplaceButton.Name = "ReplaceButton"
        Me.ReplaceButton.Size = New System.Drawing.Size(117, 29)
        Me.ReplaceButton.TabIndex = 3
        Me.ReplaceButton.Text = "Replace IM Sound"
        Me.ReplaceButton.UseVisualStyleBackColor = True
        '
        'customsound
        '
        Me.customsound.Location = New System.Drawing.Point(11, 35)
        Me.customsound.Name = "customsound"
        Me.customsound.ReadOnly = True
        Me.customsound.Size = New System.Drawing.Size(446, 20)
        Me.customsound.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Custom Sound Location"
        '
        'Browse1
        '
        Me.Browse1.Location = New System.Drawing.Point(11, 73)
        Me.Browse1.Name = "Browse1"
        Me.Browse1.Size = New System.Drawing.Size(75, 29)
        Me.Browse1.TabIndex = 0
        Me.Browse1.Text = "Browse"
        Me.Browse1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(463, 393)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Help & Info"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(171, 133)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(128, 124)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(446, 26)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Thank you for checking out my little project that I've decided to make to help ot" & _
    "hers!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This application is still in development and I hope it" & _
    " will make it far with the help of you guys. :)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.LinkLabel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(463, 393)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Sound Bank"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(6, 17)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(76, 13)
        Me.LinkLabel4.TabIndex = 0
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "xFire IM sound"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(11, 424)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(463, 134)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label7)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Main)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(484, 558)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(484, 558)
        Me.ToolStripContainer1.TabIndex = 3
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        Me.ToolStripContainer1.TopToolStripPanelVisible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(393, 536)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Public Test v1"
        '
        'cSteam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(484, 558)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "cSteam"
        Me.Text = "cSteamModifier"
        Me.Main.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GPL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clip2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TaskGroup.ResumeLayout(False)
        Me.TaskGroup.PerformLayout()
        CType(Me.Clip3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Play1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Play2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Main As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Browse1 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents steamsound As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Browse2 As System.Windows.Forms.Button
    Friend WithEvents ReplaceButton As System.Windows.Forms.Button
    Friend WithEvents customsound As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents taskButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Play2 As System.Windows.Forms.PictureBox
    Friend WithEvents Play1 As System.Windows.Forms.PictureBox
    Friend WithEvents TaskGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Clip1 As System.Windows.Forms.PictureBox
    Friend WithEvents Clip2 As System.Windows.Forms.PictureBox
    Friend WithEvents generateButton As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents quote1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents filename2 As System.Windows.Forms.TextBox
    Friend WithEvents quote4 As System.Windows.Forms.TextBox
    Friend WithEvents quote3 As System.Windows.Forms.TextBox
    Friend WithEvents filepath1 As System.Windows.Forms.TextBox
    Friend WithEvents quote2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents xcopyBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Clip3 As System.Windows.Forms.PictureBox
    Friend WithEvents saveButton As System.Windows.Forms.Button
    Friend WithEvents GPL3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Help As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
