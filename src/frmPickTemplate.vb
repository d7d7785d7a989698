Imports System.IO

Public Class frmPickTemplate

    Private Sub frmPickTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'list the template databases
        For Each foundFile As String In Directory.GetFiles(sTemplateSource, "*.mdb")
            ' The list shows bare names without folder or extension, so cmdOK_Click rebuilds the
            ' template's path by adding ".mdb" back onto lstTemplates.Text.
            lstTemplates.Items.Add(TrimFSOName(foundFile))
        Next
        If lstTemplates.Items.Count > 0 Then
            ' Preselecting the first template means OK copies a named template even when the user
            ' never touches the list.
            lstTemplates.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim sName As String = txtName.Text.Trim
        If sName = "" Then
            MsgBox("Please enter a name for the new library.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The same folder that frmMain.PopulateGrid lists.
        Dim sNewLibrary As String = Path.Combine(sRootPath & "database\4\", sName & ".mdb")
        ' An existing library is refused with a message and the dialog stays open; File.Copy
        ' without its overwrite flag would throw here anyway.
        If File.Exists(sNewLibrary) Then
            MsgBox("A library named " & sName & " already exists.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        File.Copy(Path.Combine(sTemplateSource, lstTemplates.Text & ".mdb"), sNewLibrary)
        ' Setting DialogResult closes the modal dialog and hands OK to its caller; both refused
        ' paths above return before this and leave it open.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
