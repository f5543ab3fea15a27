Imports System.IO
Imports SolidWorks.Interop.swdocumentmgr

Module Processor

    ''' <summary>
    ''' Runs one custom-property operation on every SolidWorks file in the top level of targetFolder
    ''' and returns the log of messages collected along the way. Failures for a single file are
    ''' logged and the loop moves on, but an exception anywhere ends the whole run with one extra
    ''' log line.
    ''' </summary>
    Friend Function Process(targetFolder As String, operation As Main.Operation, name As String, value As String) As List(Of String)
        Dim log As New List(Of String)
        Try
            Dim files As List(Of String) = GetFiles(targetFolder)

            For Each aFile As String In files
                Dim errorMsg As String = String.Empty
                ' Passing False opens the file writable, which Create, Update and Delete need so
                ' that SaveDoc can write their changes back.
                Dim doc As SwDMDocument18 = GetDoc(aFile, False, errorMsg)

                ' GetDoc returns Nothing only after filling errorMsg, so the reason is logged and
                ' the file is skipped without any close call.
                If doc Is Nothing Then
                    log.Add(errorMsg)
                    Continue For
                End If

                Select Case operation
                    Case Main.Operation.Create
                        CreateCustomProperty(log, doc, aFile, name, value)
                        ' The save runs even when the property already existed or could not be
                        ' added; SaveDoc adds to the log only if the save itself fails.
                        SaveDoc(log, doc, aFile)
                    Case Main.Operation.Read
                        ' Read is the only operation that does not save.
                        ReadCustomProperty(log, doc, aFile, name)
                    Case Main.Operation.Update
                        UpdateCustomProperty(log, doc, aFile, name, value)
                        SaveDoc(log, doc, aFile)
                    Case Main.Operation.Delete
                        DeleteCustomProperty(log, doc, aFile, name)
                        SaveDoc(log, doc, aFile)
                End Select

                ' Each document is closed before the next file is opened, whatever the operation.
                CloseDoc(doc)
            Next
        Catch ex As Exception
            log.Add("Uhandled exception: " & ex.Message)
        End Try

        Return log
    End Function

    Private Function GetFiles(folderPath As String) As List(Of String)
        ' "*.SLD*" picks up .SLDPRT, .SLDASM and .SLDDRW on every platform; Windows' rule that a
        ' three-character extension pattern matches longer extensions doesn't hold under Mono. Only
        ' the top folder is searched.
        Dim files As String() = Directory.GetFiles(folderPath, "*.SLD*", SearchOption.TopDirectoryOnly)
        Dim validFiles As New List(Of String)

        For Each file As String In files
            ' The check looks for "~$" anywhere in the full path, so a folder name containing it
            ' would drop every file.
            If file.IndexOf("~$") = -1 Then
                validFiles.Add(file)
            End If
        Next

        Return validFiles
    End Function

    Private Sub CreateCustomProperty(log As List(Of String), dmDoc As SwDMDocument18, filePath As String, name As String, value As String)
        If DoesPropertyExist(dmDoc, name) Then
            log.Add("Custom property already exists in " & filePath)
        Else
            ' New properties are always added as text, whatever the value looks like.
            If dmDoc.AddCustomProperty(name, SwDmCustomInfoType.swDmCustomInfoText, value) Then
                log.Add("Created custom property in " & filePath)
            Else
                log.Add("Failed to create custom property in " & filePath)
            End If
        End If
    End Sub

    Private Sub ReadCustomProperty(log As List(Of String), dmDoc As SwDMDocument18, filePath As String, name As String)
        If DoesPropertyExist(dmDoc, name) Then
            ' The value is fetched only after DoesPropertyExist confirms the name is present.
            Dim val As String = dmDoc.GetCustomProperty2(name, SwDmCustomInfoType.swDmCustomInfoUnknown)

            log.Add("The value is " & val & " in " & filePath)
        Else
            log.Add("Could not find custom property in " & filePath)
        End If
    End Sub

    Private Sub UpdateCustomProperty(log As List(Of String), dmDoc As SwDMDocument18, filePath As String, name As String, value As String)
        If DoesPropertyExist(dmDoc, name) Then
            ' The existence check means Update never creates a missing property; it logs that the
            ' property could not be found instead.
            dmDoc.SetCustomProperty(name, value)

            log.Add("Replaced custom property in " & filePath)
        Else
            log.Add("Could not find custom property in " & filePath)
        End If
    End Sub

    Private Sub DeleteCustomProperty(log As List(Of String), dmDoc As SwDMDocument18, filePath As String, name As String)
        If DoesPropertyExist(dmDoc, name) Then
            dmDoc.DeleteCustomProperty(name)

            log.Add("Deleted custom property in " & filePath)
        Else
            log.Add("Could not find custom property in " & filePath)
        End If
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding True or False. Names are
    ''' compared with =, so with the default binary comparison "Part" and "PART" are treated as
    ''' different names.
    ''' </summary>
    Private Function DoesPropertyExist(dmDoc As SwDMDocument18, name As String)
        Dim val As Object = dmDoc.GetCustomPropertyNames

        ' A document with no custom properties can give Nothing here, which counts as not found.
        If val Is Nothing Then Return False

        For Each n As String In val
            If n = name Then Return True
        Next

        Return False
    End Function

    Private Function GetDoc(filePath As String, openFileAsReadOnly As Boolean, ByRef errorMsg As String) As SwDMDocument18
        Dim docType As Integer
        Dim errorCode As Integer
        Dim classFactory As SwDMClassFactory
        Dim dmApp As SwDMApplication4
        Dim dmDoc As SwDMDocument18

        ' A new class factory and application object are created for every file, using the licence
        ' key stored in My.Settings.
        classFactory = CreateObject("SwDocumentMgr.SwDMClassFactory")

        If classFactory Is Nothing Then
            errorMsg = "Failed to create Document Manager class factory."
            Return Nothing
        End If

        dmApp = classFactory.GetApplication(My.Settings.DMLicenseKey)

        If dmApp Is Nothing Then
            errorMsg = "Failed to create Document Manager application object. This can be due to an invalid or outdated Document Manager API key."
            Return Nothing
        End If

        ' The document type follows the file's extension; any other extension stays unknown.
        Select Case Path.GetExtension(filePath).ToUpper()
            Case ".SLDPRT"
                docType = SwDmDocumentType.swDmDocumentPart
            Case ".SLDASM"
                docType = SwDmDocumentType.swDmDocumentAssembly
            Case ".SLDDRW"
                docType = SwDmDocumentType.swDmDocumentDrawing
        End Select

        ' For any extension not listed above, docType keeps the Integer default of 0.
        dmDoc = dmApp.GetDocument(filePath, docType, openFileAsReadOnly, errorCode)

        ' On any open error, whatever object was returned is closed (CloseDoc accepts Nothing),
        ' and only a generic message is kept; errorCode is dropped.
        If errorCode <> SwDmDocumentOpenError.swDmDocumentOpenErrorNone Then
            CloseDoc(dmDoc)
            errorMsg = filePath & " could not be accessed"
            Return Nothing
        End If

        Return dmDoc
    End Function

    Private Function SaveDoc(log As List(Of String), dmDoc As SwDMDocument18, filePath As String) As Boolean
        ' AndAlso keeps Save from being called on Nothing. Process ignores the Boolean result, so
        ' the log is the only trace of a failed save.
        If dmDoc IsNot Nothing AndAlso dmDoc.Save = SwDmDocumentSaveError.swDmDocumentSaveErrorNone Then
            Return True
        Else
            log.Add("Failed to save " & filePath)
            Return False
        End If
    End Function

    Private Sub CloseDoc(dmDoc As SwDMDocument18)
        ' This guard lets GetDoc's error path call CloseDoc even when no document was returned.
        If dmDoc IsNot Nothing Then
            dmDoc.CloseDoc()
        End If
    End Sub

End Module
