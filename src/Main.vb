' A Windows form collects a folder, a custom property name and value, and one of four operations.
' It passes these to Processor.Process and shows the log lines it returns. The constructor
' restores the last-used entries from application settings and checks the matching radio button.
' The radio handlers keep the op field in step and enable the value box only for Create and
' Update.
Imports System.IO

Public Class Main
    Friend Const Title As String = "Custom Property Updater"
    Friend Const Company As String = "DraneRa LLC"
    Friend Const Version As String = "1.0.0"

    Friend Enum Operation
        Create
        Read
        Update
        Delete
    End Enum
    ''' <summary>
    ''' Chosen operation, read by cmdProcess_Click; set by the constructor from settings and by each
    ''' radio handler.
    ''' </summary>
    Private op As Operation

    Public Sub New()
        ' Run the InitializeComponent() call.
        InitializeComponent()

        Me.Text = Title

        'Load any previous entries the user made.
        Me.txtTargetFolder.Text = My.Settings.TargetFolder
        Me.txtCustProp_Name.Text = My.Settings.CustProp_Find
        Me.txtCustProp_Value.Text = My.Settings.CustProp_Replace
        ' The setting holds an integer; a value outside 0 to 3 matches no Case below, so no radio
        ' button starts checked.
        Me.op = CType(My.Settings.Operation, Operation)
        Select Case Me.op
            Case Operation.Create
                Me.rdoCreate.Checked = True
            Case Operation.Read
                Me.rdoRead.Checked = True
            Case Operation.Update
                Me.rdoUpdate.Checked = True
            Case Operation.Delete
                Me.rdoDelete.Checked = True
        End Select
    End Sub


    Private Sub cmdBrowseFolder_Click(sender As Object, e As EventArgs) Handles cmdBrowseFolder.Click
        ' Open the dialog at the current folder when it exists; otherwise the dialog keeps its own
        ' starting path.
        If Directory.Exists(Me.txtTargetFolder.Text) Then
            Me.folderBrowser.SelectedPath = Me.txtTargetFolder.Text
        End If
        If Me.folderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtTargetFolder.Text = Me.folderBrowser.SelectedPath
        End If
    End Sub
    Private Sub cmdProcess_Click(sender As Object, e As EventArgs) Handles cmdProcess.Click
        ' Clear the log so each run shows only its own messages.
        Me.rtbLog.Text = String.Empty

        'Make sure the user put in their license key.
        If My.Settings.DMLicenseKey = String.Empty Then
            Me.rtbLog.Text = "No Document Manager license key specified in About dialog."
            Exit Sub
        End If

        'Check if target folder exists.
        If Directory.Exists(Me.txtTargetFolder.Text) Then
            'Save settings.
            My.Settings.TargetFolder = Me.txtTargetFolder.Text
            My.Settings.CustProp_Find = Me.txtCustProp_Name.Text
            My.Settings.CustProp_Replace = Me.txtCustProp_Value.Text
            My.Settings.Operation = CInt(Me.op)
            My.Settings.Save()

            If Me.txtCustProp_Name.Text = String.Empty Then
                Me.rtbLog.Text = "Find text cannot be blank."
                Exit Sub
            End If
            Dim sLog As List(Of String) = Processor.Process(Me.txtTargetFolder.Text, Me.op, Me.txtCustProp_Name.Text, Me.txtCustProp_Value.Text)

            ' Each returned entry becomes one line, so two entries give two lines plus a trailing
            ' line break.
            For Each fileLog As String In sLog
                Me.rtbLog.Text = Me.rtbLog.Text & fileLog & vbCrLf
            Next
        Else
            Me.rtbLog.Text = "Target folder does not exist."
            Exit Sub
        End If
    End Sub
    Private Sub rdoCreate_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCreate.CheckedChanged
        Me.op = Operation.Create
        Me.txtCustProp_Value.Enabled = True
    End Sub
    Private Sub rdoRead_CheckedChanged(sender As Object, e As EventArgs) Handles rdoRead.CheckedChanged
        Me.op = Operation.Read
        Me.txtCustProp_Value.Enabled = False
    End Sub
    Private Sub rdoUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles rdoUpdate.CheckedChanged
        Me.op = Operation.Update
        Me.txtCustProp_Value.Enabled = True
    End Sub
    Private Sub rdoDelete_CheckedChanged(sender As Object, e As EventArgs) Handles rdoDelete.CheckedChanged
        Me.op = Operation.Delete
        Me.txtCustProp_Value.Enabled = False
    End Sub
    Private Sub cmdAbout_Click(sender As Object, e As EventArgs) Handles cmdAbout.Click
        ' Using disposes the About form once its modal dialog closes.
        Using frmAbout As New About
            frmAbout.ShowDialog()
        End Using
    End Sub
End Class
