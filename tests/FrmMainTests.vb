''' <summary>
''' Tests the SSR main form by setting its controls and calling its buttons and public members from
''' code. Modal windows would halt a test, so each test first arms CloseWindowWhenOpen. It polls
''' every 100 ms until the expected number of forms is open, records the title of the form at index
''' count-1, and closes that form. Tests then assert on the shared ClosedTitle.
''' </summary>
Public Class FrmMainTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own random temp folder.
    ''' </summary>
    Private ReadOnly Root As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' This is Shared because the timer lambda writes it. It is reset to Nothing on each arming, so
    ''' a non-null value proves a window was closed.
    ''' </summary>
    Private Shared ClosedTitle As String

    ' Closes the newest window once count windows are open, as a user would, and keeps its title.
    Private Shared Sub CloseWindowWhenOpen(ByVal count As Integer)
        ClosedTitle = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Ticks only run while a message loop is pumping, such as
                                   ' inside Application.Run or a modal dialog.
                                   If Application.OpenForms.Count < count Then Return
                                   timer.Stop()
                                   ' With count 2, index 1 is the window opened on top of the main
                                   ' form.
                                   ClosedTitle = Application.OpenForms(count - 1).Text
                                   Application.OpenForms(count - 1).Close()
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub StartOpensTheMainWindow()
        CloseWindowWhenOpen(1)
        ' Run returns only after the timer closes the main window.
        Global.SSR.My.MyProject.Application.Run(New String() {})
        Assert.Equal("Simple Search & Replace", ClosedTitle)
    End Sub

    <Fact>
    Public Sub FolderButtonsShowTheChosenPaths()
        Dim source = Directory.CreateDirectory(Path.Combine(Root, "in")).FullName
        Dim target = Directory.CreateDirectory(Path.Combine(Root, "out")).FullName
        Using form As New SSR.frmMain()
            form.Show()
            form.fldSource.SelectedPath = source
            form.fldDestination.SelectedPath = target
            CloseWindowWhenOpen(2)
            form.btnSource.PerformClick()
            Assert.NotNull(ClosedTitle)
            ' The timer stops after one close, so it is armed again before the second click.
            CloseWindowWhenOpen(2)
            form.btnDestination.PerformClick()
            Assert.NotNull(ClosedTitle)
            Assert.Equal(source, form.lblSource.Text)
            Assert.Equal(target, form.lblDestination.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GoReplacesInTheFilesThatMatchTheFilter()
        Dim source = Directory.CreateDirectory(Path.Combine(Root, "in")).FullName
        Dim target = Directory.CreateDirectory(Path.Combine(Root, "out")).FullName
        File.WriteAllText(Path.Combine(source, "a.txt"), "cat Cat cat")
        File.WriteAllText(Path.Combine(source, "b.txt"), "concat")
        File.WriteAllText(Path.Combine(source, "c.log"), "cat")
        File.WriteAllText(Path.Combine(source, "d.txt"), "cat")
        ' FileShare.None keeps d.txt locked, so the form's read of it fails.
        Using form As New SSR.frmMain(), locked As New FileStream(Path.Combine(source, "d.txt"), FileMode.Open, FileAccess.Read, FileShare.None)
            form.Show()
            form.txtSearch.Text = "cat"
            form.txtReplace.Text = "dog"
            form.txtFilter.Text = "*.txt"
            form.fldSource.SelectedPath = source
            form.fldDestination.SelectedPath = target
            CloseWindowWhenOpen(2)
            form.btnGO.PerformClick()
        End Using
        ' Only the lowercase "cat" changed, so matching is case-sensitive. The *.txt filter
        ' skipped c.log.
        Assert.Equal("dog Cat dog", File.ReadAllText(Path.Combine(target, "a.txt")))
        Assert.Equal("condog", File.ReadAllText(Path.Combine(target, "b.txt")))
        Assert.False(File.Exists(Path.Combine(target, "c.log")))
        ' the unreadable d.txt gets a box and no empty copy
        Assert.NotNull(ClosedTitle)
        Assert.False(File.Exists(Path.Combine(target, "d.txt")))
    End Sub

    <Fact>
    Public Sub ReadErrorGivesNothingAndTheMessage()
        Dim info As String = ""
        Using form As New SSR.frmMain()
            Assert.Null(form.GetFileContents(Path.Combine(Root, "missing.txt"), info))
        End Using
        ' The message comes back through the info argument.
        Assert.Contains("missing.txt", info)
    End Sub

    <Fact>
    Public Sub WriteErrorShowsABoxAndSavesNothing()
        ' The "none" folder is never created, so the save cannot succeed.
        Dim target = Path.Combine(Root, "none", "a.txt")
        Using form As New SSR.frmMain()
            CloseWindowWhenOpen(1)
            Assert.False(form.SaveTextToFile("text", target))
        End Using
        Assert.NotNull(ClosedTitle)
        Assert.False(File.Exists(target))
    End Sub

End Class
