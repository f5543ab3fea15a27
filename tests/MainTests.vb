' The program's window and its About dialog, as a user drives them.
Public Class MainTests
    ''' <summary>
    ''' The default settings instance is shared with the forms, so values set here are what Main and
    ''' About load, and they carry over between tests.
    ''' </summary>
    Private ReadOnly settings As Global.Custom_Property_Updater.My.MySettings = Global.Custom_Property_Updater.My.MySettings.Default
    ''' <summary>
    ''' Main logs this once for each document it tries to open when the Document Manager factory
    ''' returns no application object.
    ''' </summary>
    Private Const Refusal As String = "Failed to create Document Manager application object. This can be due to an invalid or outdated Document Manager API key."

    ''' <summary>
    ''' Runs an Update as a user would, with folder, name and the value V, clicks Process and
    ''' returns the log text before closing the window.
    ''' </summary>
    Private Function Process(folder As String, name As String) As String
        Dim frm As New Main
        frm.Show()
        frm.txtTargetFolder.Text = folder
        frm.txtCustProp_Name.Text = name
        frm.txtCustProp_Value.Text = "V"
        frm.rdoUpdate.Checked = True
        frm.cmdProcess.PerformClick()
        Dim log As String = frm.rtbLog.Text
        frm.Close()
        Return log
    End Function

    <Fact>
    Public Sub StartShowsSavedSettings()
        ' These are stored before each Main is created because a new Main already shows them
        ' before Show is called.
        settings.TargetFolder = "/some/folder"
        settings.CustProp_Find = "PartNo"
        settings.CustProp_Replace = "42"
        For Each op As Main.Operation In {Main.Operation.Create, Main.Operation.Read, Main.Operation.Update, Main.Operation.Delete}
            settings.Operation = CInt(op)
            Dim frm As New Main
            Assert.Equal("Custom Property Updater", frm.Text)
            Assert.Equal("/some/folder", frm.txtTargetFolder.Text)
            Assert.Equal("PartNo", frm.txtCustProp_Name.Text)
            Assert.Equal("42", frm.txtCustProp_Value.Text)
            ' Single fails unless exactly one radio button is checked, and its caption must match
            ' the operation's name.
            Dim checkedButtons = {frm.rdoCreate, frm.rdoRead, frm.rdoUpdate, frm.rdoDelete}.Where(Function(r) r.Checked)
            Assert.Equal(op.ToString(), checkedButtons.Single().Text)
            ' The value box is enabled only for Create and Update, the two operations that write a
            ' value.
            Assert.Equal(op = Main.Operation.Create OrElse op = Main.Operation.Update, frm.txtCustProp_Value.Enabled)
            frm.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub ProcessChecksKeyAndName()
        ' With no key the run stops at this message, even though the temp folder exists.
        settings.DMLicenseKey = String.Empty
        Assert.Equal("No Document Manager license key specified in About dialog.", Process(Path.GetTempPath(), "PartNo"))

        settings.DMLicenseKey = "key"
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Assert.Equal("Find text cannot be blank.", Process(folder, String.Empty))
        ' The inputs are saved to settings even when the run is rejected for a blank name.
        Assert.Equal(folder, settings.TargetFolder)
        Assert.Equal(String.Empty, settings.CustProp_Find)
        Assert.Equal("V", settings.CustProp_Replace)
        Assert.Equal(CInt(Main.Operation.Update), settings.Operation)
    End Sub

    <Fact>
    Public Sub AboutKeepsLicenseKey()
        settings.DMLicenseKey = "old key"
        Dim frm As New About
        frm.Show()
        Assert.Equal("old key", frm.txtLicenseKey.Text)
        Assert.Equal({"Custom Property Updater", "Version 1.0.0", "DraneRa LLC"}, {frm.lblTitle.Text, frm.lblVersion.Text, frm.lblCompany.Text})
        frm.txtLicenseKey.Text = "new key"
        frm.cmdOK.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Equal("new key", settings.DMLicenseKey)
        ' A missing folder now gives its own message, so the key check passed with the saved key.
        Assert.Equal("Target folder does not exist.", Process(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()), "PartNo"))
    End Sub

    <Fact>
    Public Sub ProcessRefusesEachDocumentWithoutValidKey()
        settings.DMLicenseKey = "key"
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' Only the two SolidWorks files are refused; the text file and the name starting with ~$
        ' produce no line.
        For Each name As String In {"a.SLDPRT", "b.SLDASM", "notes.txt", "~$a.SLDPRT"}
            File.WriteAllText(Path.Combine(folder, name), String.Empty)
        Next
        Dim lines As String() = Process(folder, "PartNo").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({Refusal, Refusal}, lines)
    End Sub
End Class
