' Each operation behind the licence check: the document comes from the stand-in's SwDMApplication4,
' then Processor's own routines run on it in the order that Process calls them.
Public Class ProcessorTests
    ''' <summary>
    ''' Each test gets its own random temp folder, and every open and save in the test uses this one
    ''' file in it.
    ''' </summary>
    Private ReadOnly filePath As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName, "a.SLDPRT")

    ''' <summary>
    ''' Nothing reopens what was last saved; other content is written first, and an empty string
    ''' gives a document with no properties. The open error code is ignored.
    ''' </summary>
    Private Function Open(content As String) As SwDMDocument18
        If content IsNot Nothing Then File.WriteAllText(filePath, content)
        Dim errorCode As SwDmDocumentOpenError
        Return New SwDMApplication4().GetDocument(filePath, SwDmDocumentType.swDmDocumentPart, False, errorCode)
    End Function

    ''' <summary>
    ''' Invokes the named non-public static Processor routine by reflection with a fresh log list
    ''' placed first; CloseDoc takes no log, so its arguments pass unchanged.
    ''' </summary>
    Private Function Run(routine As String, ParamArray args As Object()) As List(Of String)
        Dim log As New List(Of String)
        Dim processor As Type = GetType(Main).Assembly.GetType("Custom_Property_Updater.Processor")
        Dim routineArgs As Object() = If(routine = "CloseDoc", args, New Object() {log}.Concat(args).ToArray())
        processor.GetMethod(routine, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, routineArgs)
        Return log
    End Function

    ''' <summary>
    ''' Saves then closes, in the order Process uses; an empty log means the save succeeded.
    ''' </summary>
    Private Function SaveAndClose(doc As SwDMDocument18) As List(Of String)
        Dim log As List(Of String) = Run("SaveDoc", doc, filePath)
        Run("CloseDoc", doc)
        Return log
    End Function

    ''' <summary>
    ''' Reopens the file from disk and maps each name to its value; the name list is Nothing when
    ''' there are no properties, which gives an empty map.
    ''' </summary>
    Private Function Saved() As Dictionary(Of String, String)
        Dim doc As SwDMDocument18 = Open(Nothing)
        Dim names As Object = doc.GetCustomPropertyNames()
        If names Is Nothing Then Return New Dictionary(Of String, String)
        Return CType(names, String()).ToDictionary(Function(n) n, Function(n) doc.GetCustomProperty2(n, SwDmCustomInfoType.swDmCustomInfoUnknown))
    End Function

    <Fact>
    Public Sub CreateAddsPropertyOnce()
        Dim doc As SwDMDocument18 = Open(String.Empty)
        Assert.Equal({"Created custom property in " & filePath}, Run("CreateCustomProperty", doc, filePath, "PartNo", "42"))
        Assert.Empty(SaveAndClose(doc))
        Assert.Equal("42", Saved()("PartNo"))

        doc = Open(Nothing)
        ' A second create with another value is refused because the name exists, and the saved
        ' value stays 42.
        Assert.Equal({"Custom property already exists in " & filePath}, Run("CreateCustomProperty", doc, filePath, "PartNo", "43"))
        Assert.Empty(SaveAndClose(doc))
        Assert.Equal("42", Saved()("PartNo"))
    End Sub

    <Fact>
    Public Sub ReadLogsValue()
        Dim doc As SwDMDocument18 = Open("PartNo" & vbTab & "42")
        Assert.Equal({"The value is 42 in " & filePath}, Run("ReadCustomProperty", doc, filePath, "PartNo"))
        ' Names match case-sensitively, so partno is not found.
        Assert.Equal({"Could not find custom property in " & filePath}, Run("ReadCustomProperty", doc, filePath, "partno"))
        doc = Open(String.Empty)
        Assert.Equal({"Could not find custom property in " & filePath}, Run("ReadCustomProperty", doc, filePath, "PartNo"))
    End Sub

    <Fact>
    Public Sub UpdateReplacesValue()
        ' ReadAllLines splits at the LF, giving two properties.
        Dim doc As SwDMDocument18 = Open("PartNo" & vbTab & "42" & vbLf & "Material" & vbTab & "Steel")
        Assert.Equal({"Replaced custom property in " & filePath}, Run("UpdateCustomProperty", doc, filePath, "PartNo", "43"))
        ' Updating a missing name only logs; the saved file shows it was not added.
        Assert.Equal({"Could not find custom property in " & filePath}, Run("UpdateCustomProperty", doc, filePath, "Mass", "1"))
        Assert.Empty(SaveAndClose(doc))
        Assert.Equal(New Dictionary(Of String, String) From {{"PartNo", "43"}, {"Material", "Steel"}}, Saved())
    End Sub

    <Fact>
    Public Sub DeleteRemovesProperty()
        Dim doc As SwDMDocument18 = Open("PartNo" & vbTab & "42" & vbLf & "Material" & vbTab & "Steel")
        Assert.Equal({"Deleted custom property in " & filePath}, Run("DeleteCustomProperty", doc, filePath, "PartNo"))
        ' Deleting a missing name logs not found and leaves Material in place.
        Assert.Equal({"Could not find custom property in " & filePath}, Run("DeleteCustomProperty", doc, filePath, "Mass"))
        Assert.Empty(SaveAndClose(doc))
        Assert.Equal(New Dictionary(Of String, String) From {{"Material", "Steel"}}, Saved())
    End Sub
End Class
