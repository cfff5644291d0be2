<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBackup_Restore
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
    'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBackup_Restore))
        Me.Main_Tab = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnBackup_Dest_B = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBackup_Dest_Path = New System.Windows.Forms.TextBox
        Me.btnBackup_Source_B = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBackup_Source_Path = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnRestore_Dest_B = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtRestore_Dest_Path = New System.Windows.Forms.TextBox
        Me.btnRestore_Source_B = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRestore_Source_Path = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chk_Bakup_Silent = New System.Windows.Forms.CheckBox
        Me.chk_Backup_With_Date_Folder = New System.Windows.Forms.CheckBox
        Me.chk_Backup_Auto_Start = New System.Windows.Forms.CheckBox
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.btnClear_Path = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.btnBackup = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.Main_Tab.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Tab
        '
        Me.Main_Tab.Controls.Add(Me.TabPage3)
        Me.Main_Tab.Controls.Add(Me.TabPage4)
        Me.Main_Tab.Controls.Add(Me.TabPage1)
        Me.Main_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Tab.Location = New System.Drawing.Point(0, 0)
        Me.Main_Tab.Multiline = True
        Me.Main_Tab.Name = "Main_Tab"
        Me.Main_Tab.SelectedIndex = 0
        Me.Main_Tab.Size = New System.Drawing.Size(777, 169)
        Me.Main_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Main_Tab.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.btnBackup_Dest_B)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.txtBackup_Dest_Path)
        Me.TabPage3.Controls.Add(Me.btnBackup_Source_B)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.txtBackup_Source_Path)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(769, 140)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Backup"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnBackup_Dest_B
        '
        Me.btnBackup_Dest_B.Location = New System.Drawing.Point(721, 85)
        Me.btnBackup_Dest_B.Name = "btnBackup_Dest_B"
        Me.btnBackup_Dest_B.Size = New System.Drawing.Size(25, 23)
        Me.btnBackup_Dest_B.TabIndex = 5
        Me.btnBackup_Dest_B.Text = "&B"
        Me.btnBackup_Dest_B.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Source Path"
        '
        'txtBackup_Dest_Path
        '
        Me.txtBackup_Dest_Path.Location = New System.Drawing.Point(9, 85)
        Me.txtBackup_Dest_Path.Name = "txtBackup_Dest_Path"
        Me.txtBackup_Dest_Path.ReadOnly = True
        Me.txtBackup_Dest_Path.Size = New System.Drawing.Size(706, 22)
        Me.txtBackup_Dest_Path.TabIndex = 4
        '
        'btnBackup_Source_B
        '
        Me.btnBackup_Source_B.Location = New System.Drawing.Point(721, 32)
        Me.btnBackup_Source_B.Name = "btnBackup_Source_B"
        Me.btnBackup_Source_B.Size = New System.Drawing.Size(25, 23)
        Me.btnBackup_Source_B.TabIndex = 2
        Me.btnBackup_Source_B.Text = "&B"
        Me.btnBackup_Source_B.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Destination Path"
        '
        'txtBackup_Source_Path
        '
        Me.txtBackup_Source_Path.Location = New System.Drawing.Point(9, 31)
        Me.txtBackup_Source_Path.Name = "txtBackup_Source_Path"
        Me.txtBackup_Source_Path.ReadOnly = True
        Me.txtBackup_Source_Path.Size = New System.Drawing.Size(706, 22)
        Me.txtBackup_Source_Path.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.btnRestore_Dest_B)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.txtRestore_Dest_Path)
        Me.TabPage4.Controls.Add(Me.btnRestore_Source_B)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.txtRestore_Source_Path)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(769, 140)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Resore"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnRestore_Dest_B
        '
        Me.btnRestore_Dest_B.Location = New System.Drawing.Point(721, 82)
        Me.btnRestore_Dest_B.Name = "btnRestore_Dest_B"
        Me.btnRestore_Dest_B.Size = New System.Drawing.Size(25, 23)
        Me.btnRestore_Dest_B.TabIndex = 5
        Me.btnRestore_Dest_B.Text = "&B"
        Me.btnRestore_Dest_B.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Source Path"
        '
        'txtRestore_Dest_Path
        '
        Me.txtRestore_Dest_Path.Location = New System.Drawing.Point(9, 82)
        Me.txtRestore_Dest_Path.Name = "txtRestore_Dest_Path"
        Me.txtRestore_Dest_Path.ReadOnly = True
        Me.txtRestore_Dest_Path.Size = New System.Drawing.Size(706, 22)
        Me.txtRestore_Dest_Path.TabIndex = 4
        '
        'btnRestore_Source_B
        '
        Me.btnRestore_Source_B.Location = New System.Drawing.Point(721, 29)
        Me.btnRestore_Source_B.Name = "btnRestore_Source_B"
        Me.btnRestore_Source_B.Size = New System.Drawing.Size(25, 23)
        Me.btnRestore_Source_B.TabIndex = 2
        Me.btnRestore_Source_B.Text = "&B"
        Me.btnRestore_Source_B.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Destination Path"
        '
        'txtRestore_Source_Path
        '
        Me.txtRestore_Source_Path.Location = New System.Drawing.Point(9, 28)
        Me.txtRestore_Source_Path.Name = "txtRestore_Source_Path"
        Me.txtRestore_Source_Path.ReadOnly = True
        Me.txtRestore_Source_Path.Size = New System.Drawing.Size(706, 22)
        Me.txtRestore_Source_Path.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chk_Bakup_Silent)
        Me.TabPage1.Controls.Add(Me.chk_Backup_With_Date_Folder)
        Me.TabPage1.Controls.Add(Me.chk_Backup_Auto_Start)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(769, 140)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Setting"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chk_Bakup_Silent
        '
        Me.chk_Bakup_Silent.AutoSize = True
        Me.chk_Bakup_Silent.Location = New System.Drawing.Point(27, 73)
        Me.chk_Bakup_Silent.Name = "chk_Bakup_Silent"
        Me.chk_Bakup_Silent.Size = New System.Drawing.Size(122, 20)
        Me.chk_Bakup_Silent.TabIndex = 2
        Me.chk_Bakup_Silent.Text = "Backup Silent"
        Me.chk_Bakup_Silent.UseVisualStyleBackColor = True
        '
        'chk_Backup_With_Date_Folder
        '
        Me.chk_Backup_With_Date_Folder.AutoSize = True
        Me.chk_Backup_With_Date_Folder.Location = New System.Drawing.Point(27, 47)
        Me.chk_Backup_With_Date_Folder.Name = "chk_Backup_With_Date_Folder"
        Me.chk_Backup_With_Date_Folder.Size = New System.Drawing.Size(199, 20)
        Me.chk_Backup_With_Date_Folder.TabIndex = 1
        Me.chk_Backup_With_Date_Folder.Text = "Backup With Date Folder"
        Me.chk_Backup_With_Date_Folder.UseVisualStyleBackColor = True
        '
        'chk_Backup_Auto_Start
        '
        Me.chk_Backup_Auto_Start.AutoSize = True
        Me.chk_Backup_Auto_Start.Location = New System.Drawing.Point(27, 21)
        Me.chk_Backup_Auto_Start.Name = "chk_Backup_Auto_Start"
        Me.chk_Backup_Auto_Start.Size = New System.Drawing.Size(150, 20)
        Me.chk_Backup_Auto_Start.TabIndex = 0
        Me.chk_Backup_Auto_Start.Text = "Backup Auto Start"
        Me.chk_Backup_Auto_Start.UseVisualStyleBackColor = True
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.pnlFooter.BackgroundImage = CType(resources.GetObject("pnlFooter.BackgroundImage"), System.Drawing.Image)
        Me.pnlFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFooter.Controls.Add(Me.btnClear_Path)
        Me.pnlFooter.Controls.Add(Me.btnSave)
        Me.pnlFooter.Controls.Add(Me.Button5)
        Me.pnlFooter.Controls.Add(Me.btnBackup)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 290)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(777, 43)
        Me.pnlFooter.TabIndex = 3
        '
        'btnClear_Path
        '
        Me.btnClear_Path.Location = New System.Drawing.Point(676, 7)
        Me.btnClear_Path.Name = "btnClear_Path"
        Me.btnClear_Path.Size = New System.Drawing.Size(88, 28)
        Me.btnClear_Path.TabIndex = 3
        Me.btnClear_Path.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear_Path, "Clear Current Tab Setting")
        Me.btnClear_Path.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(582, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save Setting"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Tab Setting")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(488, 7)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 28)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.Button5, "Close Application")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(407, 7)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(75, 28)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = "&Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.Blue
        Me.lbl1.Location = New System.Drawing.Point(12, 187)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(166, 23)
        Me.lbl1.TabIndex = 1
        Me.lbl1.Text = "Provide By :"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl2.Location = New System.Drawing.Point(12, 210)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(71, 17)
        Me.lbl2.TabIndex = 2
        Me.lbl2.Text = "Contact"
        '
        'FrmBackup_Restore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 333)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.Main_Tab)
        Me.ForeColor = System.Drawing.Color.Maroon
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBackup_Restore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup / Restore Utility"
        Me.Main_Tab.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Main_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnBackup_Dest_B As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtBackup_Dest_Path As System.Windows.Forms.TextBox
    Friend WithEvents btnBackup_Source_B As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtBackup_Source_Path As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnRestore_Dest_B As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtRestore_Dest_Path As System.Windows.Forms.TextBox
    Friend WithEvents btnRestore_Source_B As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtRestore_Source_Path As System.Windows.Forms.TextBox
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chk_Backup_With_Date_Folder As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Backup_Auto_Start As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClear_Path As System.Windows.Forms.Button
    Friend WithEvents chk_Bakup_Silent As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label

#End Region
End Class
