<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdBrowseFolder = New System.Windows.Forms.Button()
        Me.txtTargetFolder = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtCustProp_Value = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCustProp_Name = New System.Windows.Forms.TextBox()
        Me.cmdProcess = New System.Windows.Forms.Button()
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.folderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdoDelete = New System.Windows.Forms.RadioButton()
        Me.rdoUpdate = New System.Windows.Forms.RadioButton()
        Me.rdoRead = New System.Windows.Forms.RadioButton()
        Me.rdoCreate = New System.Windows.Forms.RadioButton()
        Me.cmdAbout = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdBrowseFolder)
        Me.GroupBox1.Controls.Add(Me.txtTargetFolder)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 64)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Target Folder"
        '
        'cmdBrowseFolder
        '
        Me.cmdBrowseFolder.Location = New System.Drawing.Point(301, 20)
        Me.cmdBrowseFolder.Name = "cmdBrowseFolder"
        Me.cmdBrowseFolder.Size = New System.Drawing.Size(33, 32)
        Me.cmdBrowseFolder.TabIndex = 1
        Me.cmdBrowseFolder.Text = "..."
        Me.cmdBrowseFolder.UseVisualStyleBackColor = True
        '
        'txtTargetFolder
        '
        Me.txtTargetFolder.Location = New System.Drawing.Point(10, 25)
        Me.txtTargetFolder.Name = "txtTargetFolder"
        Me.txtTargetFolder.Size = New System.Drawing.Size(285, 22)
        Me.txtTargetFolder.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtCustProp_Value)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtCustProp_Name)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 149)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 90)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Custom Property"
        '
        'txtCustProp_Value
        '
        Me.txtCustProp_Value.Location = New System.Drawing.Point(62, 55)
        Me.txtCustProp_Value.Name = "txtCustProp_Value"
        Me.txtCustProp_Value.Size = New System.Drawing.Size(182, 22)
        Me.txtCustProp_Value.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Value:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name:"
        '
        'txtCustProp_Name
        '
        Me.txtCustProp_Name.Location = New System.Drawing.Point(62, 25)
        Me.txtCustProp_Name.Name = "txtCustProp_Name"
        Me.txtCustProp_Name.Size = New System.Drawing.Size(182, 22)
        Me.txtCustProp_Name.TabIndex = 1
        '
        'cmdProcess
        '
        Me.cmdProcess.Location = New System.Drawing.Point(274, 160)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(78, 33)
        Me.cmdProcess.TabIndex = 2
        Me.cmdProcess.Text = "Process"
        Me.cmdProcess.UseVisualStyleBackColor = True
        '
        'rtbLog
        '
        Me.rtbLog.Location = New System.Drawing.Point(12, 245)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.ReadOnly = True
        Me.rtbLog.Size = New System.Drawing.Size(340, 229)
        Me.rtbLog.TabIndex = 3
        Me.rtbLog.Text = ""
        Me.rtbLog.WordWrap = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoDelete)
        Me.GroupBox3.Controls.Add(Me.rdoUpdate)
        Me.GroupBox3.Controls.Add(Me.rdoRead)
        Me.GroupBox3.Controls.Add(Me.rdoCreate)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(340, 61)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Operation"
        '
        'rdoDelete
        '
        Me.rdoDelete.AutoSize = True
        Me.rdoDelete.Location = New System.Drawing.Point(250, 25)
        Me.rdoDelete.Name = "rdoDelete"
        Me.rdoDelete.Size = New System.Drawing.Size(70, 21)
        Me.rdoDelete.TabIndex = 7
        Me.rdoDelete.TabStop = True
        Me.rdoDelete.Text = "Delete"
        Me.rdoDelete.UseVisualStyleBackColor = True
        '
        'rdoUpdate
        '
        Me.rdoUpdate.AutoSize = True
        Me.rdoUpdate.Location = New System.Drawing.Point(169, 25)
        Me.rdoUpdate.Name = "rdoUpdate"
        Me.rdoUpdate.Size = New System.Drawing.Size(75, 21)
        Me.rdoUpdate.TabIndex = 6
        Me.rdoUpdate.TabStop = True
        Me.rdoUpdate.Text = "Update"
        Me.rdoUpdate.UseVisualStyleBackColor = True
        '
        'rdoRead
        '
        Me.rdoRead.AutoSize = True
        Me.rdoRead.Location = New System.Drawing.Point(90, 25)
        Me.rdoRead.Name = "rdoRead"
        Me.rdoRead.Size = New System.Drawing.Size(63, 21)
        Me.rdoRead.TabIndex = 5
        Me.rdoRead.TabStop = True
        Me.rdoRead.Text = "Read"
        Me.rdoRead.UseVisualStyleBackColor = True
        '
        'rdoCreate
        '
        Me.rdoCreate.AutoSize = True
        Me.rdoCreate.Location = New System.Drawing.Point(10, 25)
        Me.rdoCreate.Name = "rdoCreate"
        Me.rdoCreate.Size = New System.Drawing.Size(71, 21)
        Me.rdoCreate.TabIndex = 0
        Me.rdoCreate.TabStop = True
        Me.rdoCreate.Text = "Create"
        Me.rdoCreate.UseVisualStyleBackColor = True
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(274, 199)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(78, 33)
        Me.cmdAbout.TabIndex = 5
        Me.cmdAbout.Text = "About"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 486)
        Me.Controls.Add(Me.cmdAbout)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.cmdProcess)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTargetFolder As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustProp_Value As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustProp_Name As System.Windows.Forms.TextBox
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    Friend WithEvents cmdBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents folderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDelete As System.Windows.Forms.RadioButton
    Friend WithEvents rdoUpdate As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRead As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCreate As System.Windows.Forms.RadioButton
    Friend WithEvents cmdAbout As System.Windows.Forms.Button

End Class
