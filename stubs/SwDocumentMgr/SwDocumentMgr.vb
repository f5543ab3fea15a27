' Stand-in for the vendor's Document Manager library, which no registry serves. It holds only the
' members that Processor calls. The class factory is the licence check: this stand-in can validate
' no key, so it refuses every one. Behind that check a part, assembly or drawing is a plain text
' file, one custom property a line: the name, a tab, the value.

<ProgId("SwDocumentMgr.SwDMClassFactory")>
Public Class SwDMClassFactory
    Public Function GetApplication(licenseKey As String) As SwDMApplication4
        Return Nothing
    End Function
End Class

Public Class SwDMApplication4
    Public Function GetDocument(fullPathName As String, docType As SwDmDocumentType, allowReadOnly As Boolean, ByRef errorCode As SwDmDocumentOpenError) As SwDMDocument18
        If docType = SwDmDocumentType.swDmDocumentUnknown Then
            errorCode = SwDmDocumentOpenError.swDmDocumentOpenErrorFail
            Return Nothing
        End If
        Dim properties As New Dictionary(Of String, String)
        Try
            For Each line As String In File.ReadAllLines(fullPathName)
                Dim parts As String() = line.Split(New Char() {ControlChars.Tab}, 2)
                properties(parts(0)) = parts(1)
            Next
        Catch ex As Exception
            errorCode = SwDmDocumentOpenError.swDmDocumentOpenErrorFail
            Return Nothing
        End Try
        errorCode = SwDmDocumentOpenError.swDmDocumentOpenErrorNone
        Return New SwDMDocument18(fullPathName, properties)
    End Function
End Class

Public Class SwDMDocument18
    Private ReadOnly path As String
    Private ReadOnly properties As Dictionary(Of String, String)

    Friend Sub New(path As String, properties As Dictionary(Of String, String))
        Me.path = path
        Me.properties = properties
    End Sub

    Public Function GetCustomPropertyNames() As Object
        If properties.Count = 0 Then Return Nothing
        Return properties.Keys.ToArray()
    End Function

    Public Function AddCustomProperty(fieldName As String, fieldType As SwDmCustomInfoType, fieldValue As String) As Boolean
        If properties.ContainsKey(fieldName) Then Return False
        properties.Add(fieldName, fieldValue)
        Return True
    End Function

    Public Function GetCustomProperty2(fieldName As String, ByRef fieldType As SwDmCustomInfoType) As String
        Dim fieldValue As String = Nothing
        properties.TryGetValue(fieldName, fieldValue)
        Return fieldValue
    End Function

    Public Sub SetCustomProperty(fieldName As String, fieldValue As String)
        properties(fieldName) = fieldValue
    End Sub

    Public Sub DeleteCustomProperty(fieldName As String)
        properties.Remove(fieldName)
    End Sub

    Public Function Save() As SwDmDocumentSaveError
        Try
            File.WriteAllLines(path, properties.Select(Function(p) p.Key & ControlChars.Tab & p.Value))
        Catch ex As Exception
            Return SwDmDocumentSaveError.swDmDocumentSaveErrorFail
        End Try
        Return SwDmDocumentSaveError.swDmDocumentSaveErrorNone
    End Function

    Public Sub CloseDoc()
        ' The text is read whole when the document opens, so no file stays open to release.
    End Sub
End Class

Public Enum SwDmCustomInfoType
    swDmCustomInfoUnknown
    swDmCustomInfoText
End Enum

Public Enum SwDmDocumentType
    swDmDocumentUnknown
    swDmDocumentPart
    swDmDocumentAssembly
    swDmDocumentDrawing
End Enum

Public Enum SwDmDocumentOpenError
    swDmDocumentOpenErrorNone
    swDmDocumentOpenErrorFail
End Enum

Public Enum SwDmDocumentSaveError
    swDmDocumentSaveErrorNone
    swDmDocumentSaveErrorFail
End Enum
