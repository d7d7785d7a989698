Imports System.IO
Imports System.Xml

''' <summary>
''' Settings kept in an XML file: each setting is an element under its section's element.
''' </summary>
Public Class XMLINI

    Private ReadOnly sFile As String
    Private ReadOnly xDoc As New XmlDocument

    Public Sub New(ByVal sPath As String)
        sFile = sPath
        If File.Exists(sFile) Then
            xDoc.Load(sFile)
        Else
            xDoc.AppendChild(xDoc.CreateElement("Settings"))
        End If
    End Sub

    ''' <summary>The text of the element at sPath, such as "General/Database", or sDefault.</summary>
    Public Function GetSetting(ByVal sPath As String, ByVal sDefault As String) As String
        Dim node As XmlNode = xDoc.DocumentElement.SelectSingleNode(sPath)
        If node Is Nothing Then
            Return sDefault
        End If
        Return node.InnerText
    End Function

    Public Sub SaveSetting(ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
        Dim section As XmlNode = xDoc.DocumentElement.SelectSingleNode(sSection)
        If section Is Nothing Then
            section = xDoc.DocumentElement.AppendChild(xDoc.CreateElement(sSection))
        End If
        Dim key As XmlNode = section.SelectSingleNode(sKey)
        If key Is Nothing Then
            key = section.AppendChild(xDoc.CreateElement(sKey))
        End If
        key.InnerText = sValue
    End Sub

    ''' <summary>Writes the settings to the file, creating its folder where the path has one.</summary>
    Public Sub Commit()
        Dim sFolder As String = Path.GetDirectoryName(sFile)
        If sFolder <> "" Then
            Directory.CreateDirectory(sFolder)
        End If
        xDoc.Save(sFile)
    End Sub

End Class
