<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Welcome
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StartUpTypeGB = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.STAllUsers = New System.Windows.Forms.RadioButton()
        Me.STCurrentUser = New System.Windows.Forms.RadioButton()
        Me.StartUpTimeGB = New System.Windows.Forms.GroupBox()
        Me.SUTimeOnce = New System.Windows.Forms.RadioButton()
        Me.SUTimeEveryTime = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.StatusPicBox = New System.Windows.Forms.PictureBox()
        Me.Browse = New System.Windows.Forms.Button()
        Me.ProgramPath = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SelectFile = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ProgramTitle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Start = New System.Windows.Forms.Button()
        Me.ProgramPathWait = New System.Windows.Forms.Timer(Me.components)
        Me.StartUpTypeGB.SuspendLayout()
        Me.StartUpTimeGB.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.StatusPicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(347, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Welcome to AutoEx. AutoEx allows you to make any program start when" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your computer starts up. And is very cus" & _
            "tomizable. Lets get started!"
        '
        'StartUpTypeGB
        '
        Me.StartUpTypeGB.Controls.Add(Me.Label2)
        Me.StartUpTypeGB.Controls.Add(Me.STAllUsers)
        Me.StartUpTypeGB.Controls.Add(Me.STCurrentUser)
        Me.StartUpTypeGB.Location = New System.Drawing.Point(16, 42)
        Me.StartUpTypeGB.Name = "StartUpTypeGB"
        Me.StartUpTypeGB.Size = New System.Drawing.Size(414, 84)
        Me.StartUpTypeGB.TabIndex = 1
        Me.StartUpTypeGB.TabStop = False
        Me.StartUpTypeGB.Text = "Start-Up type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Select a start-up type."
        '
        'STAllUsers
        '
        Me.STAllUsers.AutoSize = True
        Me.STAllUsers.Location = New System.Drawing.Point(10, 59)
        Me.STAllUsers.Name = "STAllUsers"
        Me.STAllUsers.Size = New System.Drawing.Size(66, 17)
        Me.STAllUsers.TabIndex = 1
        Me.STAllUsers.TabStop = True
        Me.STAllUsers.Text = "All Users"
        Me.STAllUsers.UseVisualStyleBackColor = True
        '
        'STCurrentUser
        '
        Me.STCurrentUser.AutoSize = True
        Me.STCurrentUser.Checked = True
        Me.STCurrentUser.Location = New System.Drawing.Point(10, 36)
        Me.STCurrentUser.Name = "STCurrentUser"
        Me.STCurrentUser.Size = New System.Drawing.Size(84, 17)
        Me.STCurrentUser.TabIndex = 0
        Me.STCurrentUser.TabStop = True
        Me.STCurrentUser.Text = "Current User"
        Me.STCurrentUser.UseVisualStyleBackColor = True
        '
        'StartUpTimeGB
        '
        Me.StartUpTimeGB.Controls.Add(Me.SUTimeOnce)
        Me.StartUpTimeGB.Controls.Add(Me.SUTimeEveryTime)
        Me.StartUpTimeGB.Controls.Add(Me.Label3)
        Me.StartUpTimeGB.Location = New System.Drawing.Point(16, 132)
        Me.StartUpTimeGB.Name = "StartUpTimeGB"
        Me.StartUpTimeGB.Size = New System.Drawing.Size(414, 93)
        Me.StartUpTimeGB.TabIndex = 2
        Me.StartUpTimeGB.TabStop = False
        Me.StartUpTimeGB.Text = "Start-Up time"
        '
        'SUTimeOnce
        '
        Me.SUTimeOnce.AutoSize = True
        Me.SUTimeOnce.Location = New System.Drawing.Point(9, 68)
        Me.SUTimeOnce.Name = "SUTimeOnce"
        Me.SUTimeOnce.Size = New System.Drawing.Size(51, 17)
        Me.SUTimeOnce.TabIndex = 2
        Me.SUTimeOnce.Text = "Once"
        Me.SUTimeOnce.UseVisualStyleBackColor = True
        '
        'SUTimeEveryTime
        '
        Me.SUTimeEveryTime.AutoSize = True
        Me.SUTimeEveryTime.Checked = True
        Me.SUTimeEveryTime.Location = New System.Drawing.Point(9, 45)
        Me.SUTimeEveryTime.Name = "SUTimeEveryTime"
        Me.SUTimeEveryTime.Size = New System.Drawing.Size(74, 17)
        Me.SUTimeEveryTime.TabIndex = 1
        Me.SUTimeEveryTime.TabStop = True
        Me.SUTimeEveryTime.Text = "Every time"
        Me.SUTimeEveryTime.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Select the amount of times you want " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this application to start."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.StatusPicBox)
        Me.GroupBox3.Controls.Add(Me.Browse)
        Me.GroupBox3.Controls.Add(Me.ProgramPath)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 231)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(414, 71)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Program Path"
        '
        'StatusPicBox
        '
        Me.StatusPicBox.Location = New System.Drawing.Point(211, 39)
        Me.StatusPicBox.Name = "StatusPicBox"
        Me.StatusPicBox.Size = New System.Drawing.Size(16, 16)
        Me.StatusPicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.StatusPicBox.TabIndex = 3
        Me.StatusPicBox.TabStop = False
        '
        'Browse
        '
        Me.Browse.Location = New System.Drawing.Point(230, 35)
        Me.Browse.Name = "Browse"
        Me.Browse.Size = New System.Drawing.Size(75, 23)
        Me.Browse.TabIndex = 2
        Me.Browse.Text = "Browse..."
        Me.Browse.UseVisualStyleBackColor = True
        '
        'ProgramPath
        '
        Me.ProgramPath.Location = New System.Drawing.Point(13, 37)
        Me.ProgramPath.Name = "ProgramPath"
        Me.ProgramPath.Size = New System.Drawing.Size(197, 20)
        Me.ProgramPath.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(225, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Select the program you want to run on startup."
        '
        'SelectFile
        '
        Me.SelectFile.Filter = "All Files|*.*"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ProgramTitle)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 309)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(414, 71)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Program Name"
        '
        'ProgramTitle
        '
        Me.ProgramTitle.Location = New System.Drawing.Point(13, 32)
        Me.ProgramTitle.Name = "ProgramTitle"
        Me.ProgramTitle.Size = New System.Drawing.Size(171, 20)
        Me.ProgramTitle.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(174, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Enter the title of the program below."
        '
        'Start
        '
        Me.Start.Enabled = False
        Me.Start.Location = New System.Drawing.Point(19, 396)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(405, 22)
        Me.Start.TabIndex = 5
        Me.Start.Text = "Start"
        Me.Start.UseVisualStyleBackColor = True
        '
        'ProgramPathWait
        '
        Me.ProgramPathWait.Interval = 2000
        '
        'Welcome
        '
        Me.AcceptButton = Me.Start
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 428)
        Me.Controls.Add(Me.Start)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.StartUpTimeGB)
        Me.Controls.Add(Me.StartUpTypeGB)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Welcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AutoEx: Welcome"
        Me.StartUpTypeGB.ResumeLayout(False)
        Me.StartUpTypeGB.PerformLayout()
        Me.StartUpTimeGB.ResumeLayout(False)
        Me.StartUpTimeGB.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.StatusPicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StartUpTypeGB As System.Windows.Forms.GroupBox
    Friend WithEvents STCurrentUser As System.Windows.Forms.RadioButton
    Friend WithEvents STAllUsers As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StartUpTimeGB As System.Windows.Forms.GroupBox
    Friend WithEvents SUTimeOnce As System.Windows.Forms.RadioButton
    Friend WithEvents SUTimeEveryTime As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Browse As System.Windows.Forms.Button
    Friend WithEvents ProgramPath As System.Windows.Forms.TextBox
    Friend WithEvents SelectFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgramTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Start As System.Windows.Forms.Button
    Friend WithEvents ProgramPathWait As System.Windows.Forms.Timer
    Friend WithEvents StatusPicBox As System.Windows.Forms.PictureBox
End Class
