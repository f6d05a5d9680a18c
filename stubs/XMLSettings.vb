' Replacement for the XMLSettings library, which no registry serves: the settings
' of one application kept in an XML file, a section of keys each holding a value.
Imports System.IO
Imports System.Xml

Namespace XMLSettings

    Public Class Settings
        Private ReadOnly mAppName As String
        Private ReadOnly mFileName As String

        Public Sub New(ByVal appName As String, ByVal fileName As String)
            mAppName = appName
            mFileName = fileName
        End Sub

        Public Function GetSettingInt(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer) As Integer
            Dim oKey As XmlElement = FindKey(Load(), section, key, False)
            If oKey Is Nothing Then Return defaultValue
            Return CInt(oKey.GetAttribute("value"))
        End Function

        Public Sub SaveSettingInt(ByVal section As String, ByVal key As String, ByVal value As Integer)
            SaveSettingStr(section, key, CStr(value))
        End Sub

        Public Sub SaveSettingStr(ByVal section As String, ByVal key As String, ByVal value As String)
            Dim oDoc As XmlDocument = Load()
            FindKey(oDoc, section, key, True).SetAttribute("value", value)
            oDoc.Save(mFileName)
        End Sub

        Private Function Load() As XmlDocument
            Dim oDoc As New XmlDocument
            If File.Exists(mFileName) Then
                ' a stream: the name may hold backslashes, which a URI would turn into folders
                Using oStream As FileStream = File.OpenRead(mFileName)
                    oDoc.Load(oStream)
                End Using
            Else
                oDoc.AppendChild(oDoc.CreateElement(mAppName))
            End If
            Return oDoc
        End Function

        ' the <key name=...> in the <section name=...>, made when create is set
        Private Shared Function FindKey(ByVal doc As XmlDocument, ByVal section As String, ByVal key As String, ByVal create As Boolean) As XmlElement
            Dim oSection As XmlElement = Child(doc.DocumentElement, "section", section, create)
            If oSection Is Nothing Then Return Nothing
            Return Child(oSection, "key", key, create)
        End Function

        Private Shared Function Child(ByVal parent As XmlElement, ByVal tag As String, ByVal name As String, ByVal create As Boolean) As XmlElement
            For Each oNode As XmlNode In parent.ChildNodes
                If oNode.Name = tag AndAlso CType(oNode, XmlElement).GetAttribute("name") = name Then Return CType(oNode, XmlElement)
            Next
            If Not create Then Return Nothing
            Dim oChild As XmlElement = parent.OwnerDocument.CreateElement(tag)
            oChild.SetAttribute("name", name)
            Return CType(parent.AppendChild(oChild), XmlElement)
        End Function
    End Class

End Namespace
