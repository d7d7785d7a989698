Imports TenTec.Windows.iGridLib
Imports System.IO

Public Class frmMain

    Private bFirstRun As Boolean = False
    ''' <summary>
    ''' This count builds up across PopulateGrid calls until it is reset.
    ''' </summary>
    Private iCountLibraries As Integer = 0

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        End
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        iniLibrary = New XMLINI("C:\AMPS\xml\SettingsLibrary.xml")
        mnuEditRemove.Enabled = False
        PrepareGrid()
        GetActiveRootPath()
        GetActiveSourcePath()
        GetActiveLibrary()
        PopulateGrid(sRootPath)
        With iGridDatabase
            .AutoResizeCols = True
        End With

        ' bFirstRun is only set by PopulateGrid, so this check has to come after the grid is
        ' filled.
        If bFirstRun Then
            DoFirstRun()
        End If

    End Sub

    Private Sub GetActiveSourcePath()
        sTemplateSource = Path.Combine(My.Application.Info.DirectoryPath, "templates")
    End Sub

    Private Sub GetActiveRootPath()
        ' The trailing backslash is required because PopulateGrid appends "database\" directly.
        sRootPath = "C:\AMPS\"
    End Sub

    Private Sub GetActiveLibrary()
        txtActive.Text = iniLibrary.GetSetting("General/Database", "MyLibrary")
    End Sub

    ''' <summary>
    ''' Builds root, root\database\ and root\database\4\, creating each one that is missing, then
    ''' adds one row per top-level .mdb file. For example, "C:\AMPS\" is scanned as
    ''' "C:\AMPS\database\4\". Rows are appended, not replaced, so callers clear the grid and reset
    ''' iCountLibraries first.
    ''' </summary>
    Private Sub PopulateGrid(ByVal myPath As String)
        'fill in grid items from library
        'add folder
        Dim path As String
        path = myPath
        If Not My.Computer.FileSystem.DirectoryExists(path) Then
            MkDir(path)
        End If

        path &= "database\"
        If Not My.Computer.FileSystem.DirectoryExists(path) Then
            MkDir(path)
        End If
        path &= "4\"
        If Not My.Computer.FileSystem.DirectoryExists(path) Then
            MkDir(path)
        End If
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "*.mdb")
            Dim row As iGRow = iGridDatabase.Rows.Add
            row.Cells("Name").Value = TrimFSOName(foundFile)
            row.Cells("Database").Value = foundFile
            row.Cells("Type").Value = "Access"
            iCountLibraries += 1
        Next
        If iCountLibraries = 0 Then
            'do first run wizard
            bFirstRun = True
        End If
    End Sub

    Private Sub PrepareGrid()
        With iGridDatabase
            ' These placeholder columns and rows only last until the Clear calls below. The real
            ' columns are defined afterwards.
            .Cols.AddRange(2)
            .Rows.AddRange(2)
            .DefaultRow.Height = .GetPreferredRowHeight(True, False)
            .RowMode = True
            .ReadOnly = True
            .RowResizeMode = iGRowResizeMode.None
            .AllowDrop = False
            .Header.AllowPress = False
            .FocusRect = False
            .Rows.Clear()
            .Cols.Clear()
            Dim c0 As iGCol
            ' PopulateGrid, mnuViewAll and DoSetDefault look columns up by these keys, so renaming
            ' a key breaks those lookups.
            c0 = iGridDatabase.Cols.Add
            With c0
                .Key = "zOrder"
                .Text = ""
                .Visible = False
                .AllowSizing = False
                .Width = 30
                .AllowMoving = False
            End With

            Dim c1 As iGCol
            c1 = iGridDatabase.Cols.Add
            With c1
                .Key = "Name"
                .Text = "Name"
                .Visible = True
                .AllowSizing = True
                .AllowMoving = True
            End With

            Dim c2 As iGCol
            c2 = iGridDatabase.Cols.Add
            With c2
                .Key = "Database"
                .Text = "Database"
                .Visible = False
                .AllowSizing = True
                .AllowMoving = True
            End With

            Dim c3 As iGCol
            c3 = iGridDatabase.Cols.Add
            With c3
                .Key = "Type"
                .Text = "Type"
                .Visible = False
                .AllowSizing = True
                .AllowMoving = True
            End With

            Dim c4 As iGCol
            c4 = iGridDatabase.Cols.Add
            With c4
                .Key = "Obj"
                .Text = "Obj"
                .Visible = False
            End With
        End With
    End Sub

    Private Sub mnuLangHeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLangHeb.Click
        Me.RightToLeft = Windows.Forms.RightToLeft.Yes
    End Sub

    Private Sub mnuLangEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLangEng.Click
        Me.RightToLeft = Windows.Forms.RightToLeft.No
    End Sub

    Private Sub mnuViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewAll.Click
        ' The Database column's visibility is the toggle state, and the Type column follows it.
        ' Auto-resize is off while the extra columns show, so the AutoWidth results are kept.
        Dim bState As Boolean = iGridDatabase.Cols.Item("Database").Visible
        bState = Not (bState)
        mnuViewAll.Checked = bState
        With iGridDatabase
            .AutoResizeCols = Not (bState)
            .Cols.Item("Database").Visible = bState
            .Cols.Item("Type").Visible = bState
            .Cols.Item("Name").AutoWidth()
            .Cols.Item("Database").AutoWidth()
            .Cols.Item("Type").AutoWidth()
        End With
    End Sub

    Private Sub DoFirstRun()
        'No libraries. Do wizard
        Dim dlgRun1 As New frmNotify1
        dlgRun1.ShowDialog()
        dlgRun1.Dispose()
        Dim dlgRun2 As New frmPickTemplate
        dlgRun2.ShowDialog()
        dlgRun2.Dispose()
        RefreshLibraries()
    End Sub

    Private Sub RefreshLibraries()
        ' The count and the rows must both be reset, or a refresh would duplicate rows and the
        ' count would never return to zero.
        iCountLibraries = 0
        iGridDatabase.Rows.Clear()
        PopulateGrid(sRootPath)
        GetActiveLibrary()
        ' End stops the whole program at once when there is still no library, whether this follows
        ' the first-run wizard or the create dialog.
        If iCountLibraries = 0 Then
            End
        End If
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim dlgAbout As New frmAbout
        dlgAbout.ShowDialog()
        dlgAbout.Dispose()
    End Sub

    Private Sub mnuEditCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditCreate.Click
        Dim dlgNewLibrary As New frmPickTemplate
        dlgNewLibrary.ShowDialog()
        dlgNewLibrary.Dispose()
        RefreshLibraries()
    End Sub

    Private Sub iGridDatabase_ColHdrDoubleClick(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGColHdrDoubleClickEventArgs) Handles iGridDatabase.ColHdrDoubleClick
    End Sub

    Private Sub iGridDatabase_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iGridDatabase.DoubleClick
        'select default library
        DoSetDefault()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        'select default library
        DoSetDefault()
    End Sub

    Private Sub DoSetDefault()
        If iGridDatabase.CurRow Is Nothing Then Exit Sub
        ' Appending "" turns a Nothing cell text into an empty string.
        Dim sDefault As String = iGridDatabase.CurRow.Cells("Name").Text & ""
        iniLibrary.SaveSetting("General", "Database", sDefault)
        ' Commits before GetActiveLibrary reads the setting back for display.
        iniLibrary.Commit()
        GetActiveLibrary()
    End Sub

    Private Sub cmdLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLaunch.Click
        DoLaunchAmps()
    End Sub

    Private Sub DoLaunchAmps()
        Dim sAmps As String = Path.Combine(My.Application.Info.DirectoryPath, "reload.exe")
        Try
            Process.Start(sAmps)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        End
    End Sub

    Private Sub mnuEditRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRemove.Click
    End Sub

    Private Sub mnuFileLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileLaunch.Click
        DoLaunchAmps()
    End Sub

End Class
