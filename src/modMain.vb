Imports System.IO

Module modMain

    ''' <summary>The settings file that keeps the active library.</summary>
    Public iniLibrary As XMLINI
    ''' <summary>The AMPS root folder, with its trailing backslash.</summary>
    Public sRootPath As String
    ''' <summary>The folder of the template databases that new libraries are copied from.</summary>
    Public sTemplateSource As String

    ''' <summary>A library's name: its file name without folder and extension.</summary>
    Public Function TrimFSOName(ByVal sFile As String) As String
        Return Path.GetFileNameWithoutExtension(sFile)
    End Function

End Module
