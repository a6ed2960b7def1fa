Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class ProgramTests

    Private Shared ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
    Private Shared ReadOnly Savefiles As String = Path.Combine(Application.StartupPath, "Savefiles")
    Private ReadOnly Boxes As New List(Of String)

    Public Sub New()
        ' The slots lie under the user profile, which the test command points at a new temporary folder.
        Assert.StartsWith(Path.GetTempPath(), Home)
        If Directory.Exists(Path.Combine(Home, "AppData")) Then Directory.Delete(Path.Combine(Home, "AppData"), True)
    End Sub

    ' Starts the program as its Sub Main does (My.MyApplication, its Startup handler, then Form1 as
    ' the main form), hands the shown form to check, then closes it. A message box met on the way
    ' is closed and its caption kept in Boxes.
    Private Sub RunProgram(check As Action(Of Form1))
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If TypeOf open IsNot Form1 Then
                        Boxes.Add(open.Text)
                        open.Close()
                    ElseIf open.Visible Then
                        timer.Stop()
                        Try
                            check(open)
                        Catch ex As Exception
                            failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                        End Try
                        open.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Call New Global.WindowsApplication1.My.MyApplication().Run(New String() {})
        timer.Dispose()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' The save in slot n, found where Form1 writes it: ...\n\SavedGame.asset under the user profile.
    Private Shared Function SlotSave(n As Integer) As String
        Return Directory.GetFiles(Home, "SavedGame.asset", SearchOption.AllDirectories).SingleOrDefault(
            Function(file) Path.GetFileName(Path.GetDirectoryName(file)) = n.ToString())
    End Function

    Private Shared Function Checkpoint(name As String) As String
        Return File.ReadAllText(Directory.GetFiles(Savefiles, "SavedGame.asset", SearchOption.AllDirectories).Single(
            Function(save) Path.GetDirectoryName(save).EndsWith(" - " & name)))
    End Function

    Private Shared Sub Choose(form As Form1, slot As Integer)
        CType(form.Controls("RadioButton" & slot), RadioButton).PerformClick()
    End Sub

    <Fact>
    Public Sub StartListsEveryCheckpointWithItsPrefixCut()
        RunProgram(
            Sub(form)
                Dim folders = Directory.GetDirectories(Savefiles).Select(Function(folder) Path.GetFileName(folder).Substring(5))
                Assert.Equal(folders, form.ListBox1.Items.Cast(Of String))
                Assert.Contains("Trials", folders)
                Assert.Equal(0, form.ListBox1.SelectedIndex)
            End Sub)
        Assert.Empty(Boxes)
        ' A folder name shorter than the prefix still lets the window open with every folder listed.
        Directory.CreateDirectory(Path.Combine(Savefiles, "Old"))
        Try
            RunProgram(Sub(form) Assert.Equal(Directory.GetDirectories(Savefiles).Length, form.ListBox1.Items.Count))
        Finally
            Directory.Delete(Path.Combine(Savefiles, "Old"))
        End Try
    End Sub

    <Fact>
    Public Sub StartWithoutSavefilesShowsTheMessageAndAnEmptyList()
        Directory.Move(Savefiles, Savefiles & ".away")
        Try
            RunProgram(Sub(form) Assert.Empty(form.ListBox1.Items))
        Finally
            Directory.Move(Savefiles & ".away", Savefiles)
        End Try
        Assert.Equal({"error"}, Boxes)
    End Sub

    <Fact>
    Public Sub NewGameEmptiesTheChosenSlot()
        RunProgram(
            Sub(form)
                For slot = 1 To 6
                    Choose(form, slot)
                    form.Button1.PerformClick()
                    Assert.NotNull(SlotSave(slot))
                    form.Button2.PerformClick()
                    Assert.Null(SlotSave(slot))
                    Assert.Equal("new file created", form.Label.Text)
                    form.Button2.PerformClick()
                    Assert.Equal("already empty file", form.Label.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub NgPlusFileFillsTheChosenSlotAndReplacesASaveThere()
        Dim ngPlus = File.ReadAllText(Path.Combine(Savefiles, "SavedGame.asset"))
        RunProgram(
            Sub(form)
                For slot = 1 To 6
                    Choose(form, slot)
                    form.Button1.PerformClick()
                    Assert.Equal(ngPlus, File.ReadAllText(SlotSave(slot)))
                    Assert.Equal("NG+ file created", form.Label.Text)
                    File.WriteAllText(SlotSave(slot), "older save")
                    form.Label.Text = ""
                    form.Button1.PerformClick()
                    Assert.Equal(ngPlus, File.ReadAllText(SlotSave(slot)))
                    Assert.Equal("NG+ file created", form.Label.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub NgPlusFileWithoutTheBundledSaveLeavesTheSlot()
        Dim bundled = Path.Combine(Savefiles, "SavedGame.asset")
        RunProgram(
            Sub(form)
                form.Button1.PerformClick()
                File.WriteAllText(SlotSave(1), "older save")
                File.Move(bundled, bundled & ".away")
                Try
                    form.Button1.PerformClick()
                Finally
                    File.Move(bundled & ".away", bundled)
                End Try
                Assert.Equal("SaveFile is missing!", form.Label.Text)
                Assert.Equal("older save", File.ReadAllText(SlotSave(1)))
            End Sub)
    End Sub

    <Fact>
    Public Sub CreateAnotherFileCopiesEachCheckpointIntoTheChosenSlot()
        RunProgram(
            Sub(form)
                For index = 0 To form.ListBox1.Items.Count - 1
                    Dim slot = index Mod 6 + 1
                    Choose(form, slot)
                    form.ListBox1.SelectedIndex = index
                    form.Button3.PerformClick()
                    Dim name = CStr(form.ListBox1.SelectedItem)
                    Assert.Equal(Checkpoint(name), File.ReadAllText(SlotSave(slot)))
                    Assert.Equal(name & " File created", form.Label.Text)
                Next
                form.ListBox1.SelectedIndex = -1
                Directory.Delete(Path.GetDirectoryName(SlotSave(2)), True)
                Choose(form, 2)
                form.Button3.PerformClick()
                Assert.Equal("no save selected", form.Label.Text)
                Assert.Null(SlotSave(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub OnlyBossesListsTheFiveBossesThenEveryFolderAgain()
        Directory.CreateDirectory(Path.Combine(Savefiles, "Old"))
        Try
            RunProgram(
                Sub(form)
                    Dim everyCheckpoint = form.ListBox1.Items.Cast(Of String).ToList()
                    form.ListBox1.SelectedIndex = 3
                    form.CheckBox1.Checked = True
                    Assert.Equal({"Fernus", "Faradeus", "Oleg", "Guerickes Orb", "Ye Olde King"}, form.ListBox1.Items.Cast(Of String))
                    Assert.Equal(0, form.ListBox1.SelectedIndex)
                    form.ListBox1.SelectedItem = "Oleg"
                    form.Button3.PerformClick()
                    Assert.Equal(Checkpoint("Oleg"), File.ReadAllText(SlotSave(1)))
                    form.ListBox1.SelectedIndex = 3
                    form.CheckBox1.Checked = False
                    Assert.Equal(everyCheckpoint, form.ListBox1.Items.Cast(Of String))
                    Assert.Equal(0, form.ListBox1.SelectedIndex)
                End Sub)
        Finally
            Directory.Delete(Path.Combine(Savefiles, "Old"))
        End Try
    End Sub
End Class
