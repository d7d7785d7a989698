Imports System.IO

' The program's paths are relative to the working folder under Mono, which is one per process.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The manager's jobs, run through frmMain as the program starts it, in a scratch working folder.</summary>
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' These must be the paths the program itself uses, because the tests read back the libraries
    ''' and the settings that the program writes there.
    ''' </summary>
    Private Const sLibraryFolder As String = "C:\AMPS\database\4\"
    Private Const sSettingsFile As String = "C:\AMPS\xml\SettingsLibrary.xml"
    Private ReadOnly sHome As String = Environment.CurrentDirectory
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own random scratch folder
    ''' and starts with no libraries and no settings file.
    ''' </summary>
    Private ReadOnly sWork As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(sWork)
        ' Dispose puts the previous working folder back before it deletes this one.
        Environment.CurrentDirectory = sWork
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = sHome
        ' The recursive delete also removes every library and settings file that the test or the
        ' program wrote.
        Directory.Delete(sWork, True)
    End Sub

    Private Shared Sub AddLibraries(ByVal ParamArray names() As String)
        Directory.CreateDirectory(sLibraryFolder)
        For Each sName As String In names
            ' Each file holds its own name as text, so a test can tell an untouched library apart
            ' from a copy of the template, as CreateRefusesAnEmptyOrTakenName does.
            File.WriteAllText(Path.Combine(sLibraryFolder, sName & ".mdb"), sName)
        Next
    End Sub

    Private Shared Function ShowMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        ' Pumping pending messages lets work that was posted while the form was shown run before
        ' the test reads the form.
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Grid(ByVal frm As frmMain) As DataGridView
        ' The grid replacement docks a DataGridView as its only child control, so its rows can be
        ' read directly.
        Return DirectCast(frm.iGridDatabase.Controls(0), DataGridView)
    End Function

    Private Shared Function Listed(ByVal frm As frmMain) As String()
        ' Sorting makes the comparison independent of the order in which the grid lists the
        ' libraries.
        Return Grid(frm).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Name").Value)).OrderBy(Function(s) s).ToArray
    End Function

    ''' <summary>Answers the modal dialogs that open from now on, in order, each with the next action.</summary>
    Private Shared Sub Answer(ByVal ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' A dialog that was already answered is skipped while it stays open, so one that
                ' remains visible after refused input is not answered a second time.
                Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f))
                ' A tick with no new dialog, or with no answers left, does nothing.
                If dlg Is Nothing OrElse pending.Count = 0 Then Exit Sub
                answered.Add(dlg)
                ' Posted, so that the timer ticks again for a dialog that this answer opens.
                Dim answerDialog As Action(Of Form) = pending.Dequeue()
                dlg.BeginInvoke(New Action(Sub() answerDialog(dlg)))
            End Sub
        timer.Start()
    End Sub

    Private Shared Sub CreateLibrary(ByVal dlg As Form, ByVal sName As String)
        Dim pick As frmPickTemplate = DirectCast(dlg, frmPickTemplate)
        pick.txtName.Text = sName
        ' The click runs cmdOK_Click, which either copies the template and closes the dialog or
        ' shows a message box that blocks this call until it is answered.
        pick.cmdOK.PerformClick()
    End Sub

    <Fact>
    Public Sub StartListsTheLibrariesAndTheDefaultActiveOne()
        AddLibraries("Alpha", "Beta")
        Using frm As frmMain = ShowMain()
            Assert.Equal({"Alpha", "Beta"}, Listed(frm))
            ' With no settings file yet, "MyLibrary" is the active name, the same default that
            ' GetSetting is given further down.
            Assert.Equal("MyLibrary", frm.txtActive.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShowAllColumnsTogglesDatabaseAndType()
        AddLibraries("Alpha")
        Using frm As frmMain = ShowMain()
            frm.mnuViewAll.PerformClick()
            Assert.True(frm.iGridDatabase.Cols.Item("Database").Visible AndAlso frm.iGridDatabase.Cols.Item("Type").Visible)
            ' An .mdb library shows "Access" in its Type column.
            Assert.Equal("Access", Grid(frm).Rows(0).Cells("Type").Value)
            frm.mnuViewAll.PerformClick()
            Assert.False(frm.iGridDatabase.Cols.Item("Database").Visible OrElse frm.iGridDatabase.Cols.Item("Type").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LanguageMirrorsTheWindow()
        AddLibraries("Alpha")
        Using frm As frmMain = ShowMain()
            frm.mnuLangHeb.PerformClick()
            Assert.Equal(RightToLeft.Yes, frm.RightToLeft)
            frm.mnuLangEng.PerformClick()
            Assert.Equal(RightToLeft.No, frm.RightToLeft)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAndDoubleClickSaveTheActiveLibrary()
        AddLibraries("Alpha", "Beta")
        Using frm As frmMain = ShowMain()
            Dim dgv As DataGridView = Grid(frm)
            dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Name").Value) = "Beta").Cells("Name")
            frm.cmdSelect.PerformClick()
            Assert.Equal("Beta", frm.txtActive.Text)
            Assert.Equal("Beta", New XMLINI(sSettingsFile).GetSetting("General/Database", "MyLibrary"))

            Dim alpha As DataGridViewCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Name").Value) = "Alpha").Cells("Name")
            dgv.CurrentCell = alpha
            ' OnCellDoubleClick is protected, so it is called through reflection to raise the
            ' event that a user's double click would; the replacement grid passes on only double
            ' clicks on rows with an index of 0 or more.
            dgv.GetType.GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(alpha.ColumnIndex, alpha.RowIndex)})
            Assert.Equal("Alpha", frm.txtActive.Text)

            ' With no current cell there is no current row, and Select must leave the active
            ' library as it was.
            dgv.CurrentCell = Nothing
            frm.cmdSelect.PerformClick()
            Assert.Equal("Alpha", frm.txtActive.Text)
        End Using
        ' A new form reads the active library back from the settings file, which shows that the
        ' choice was saved.
        Using frm As frmMain = ShowMain()
            Assert.Equal("Alpha", frm.txtActive.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirstRunCreatesTheFirstLibrary()
        ' With no libraries, the program first shows a frmNotify1 notice and then the template
        ' picker; the two queued answers handle them in that order.
        Answer(Sub(dlg) DirectCast(dlg, frmNotify1).cmdOK.PerformClick(), Sub(dlg) CreateLibrary(dlg, "First"))
        Using frm As frmMain = ShowMain()
            Assert.Equal({"First"}, Listed(frm))
            Assert.True(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CreateNewLibraryCopiesTheTemplate()
        AddLibraries("Alpha")
        Using frm As frmMain = ShowMain()
            Answer(Sub(dlg) CreateLibrary(dlg, "Beta"))
            frm.mnuEditCreate.PerformClick()
            Assert.Equal({"Alpha", "Beta"}, Listed(frm))
            ' A byte-for-byte match shows that the new library is an exact copy of the Blank.mdb
            ' template.
            Assert.Equal(File.ReadAllBytes(Path.Combine(sTemplateSource, "Blank.mdb")), File.ReadAllBytes(Path.Combine(sLibraryFolder, "Beta.mdb")))
        End Using
    End Sub

    <Fact>
    Public Sub CreateRefusesAnEmptyOrTakenName()
        AddLibraries("Alpha")
        Dim bStayedOpen As Boolean
        Using frm As frmMain = ShowMain()
            Answer(Sub(dlg)
                       ' The empty name opens a message box; the blocked call returns only after
                       ' the second queued answer closes it.
                       CreateLibrary(dlg, "")
                       ' The taken name opens another message box, which the third queued answer
                       ' closes.
                       CreateLibrary(dlg, "Alpha")
                       bStayedOpen = dlg.Visible
                       dlg.Close()
                   End Sub,
                   Sub(msg) msg.Close(),
                   Sub(msg) msg.Close())
            frm.mnuEditCreate.PerformClick()
            Assert.True(bStayedOpen)
            ' Neither refused attempt created a file, so Alpha.mdb is still the only library.
            Assert.Equal({"Alpha.mdb"}, Directory.GetFiles(sLibraryFolder).Select(Function(f) Path.GetFileName(f)))
            ' Its content is still its own name, so the taken name did not overwrite it with the
            ' template.
            Assert.Equal("Alpha", File.ReadAllText(Path.Combine(sLibraryFolder, "Alpha.mdb")))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        AddLibraries("Alpha")
        Dim sShown As String = ""
        Using frm As frmMain = ShowMain()
            Answer(Sub(dlg)
                       sShown = DirectCast(dlg, frmAbout).lblVersion.Text
                       dlg.Close()
                   End Sub)
            frm.mnuHelpAbout.PerformClick()
        End Using
        ' The check runs after the form is disposed, against the version that the running assembly
        ' reports.
        Assert.Contains(GetType(frmMain).Assembly.GetName().Version.ToString, sShown)
    End Sub

End Class
