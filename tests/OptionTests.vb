''' <summary>
''' Tests the options screen and the ten-rule limit of the rule list against the Shared values that
''' FormTest resets. Each test sets those values, opens a form with Show, works its controls
''' directly, then checks the Shared values, the status text or the files in the test's own folder.
''' </summary>
Public Class OptionTests
    Inherits FormTest

    <Fact>
    Public Sub OptionsScreenLoadsTheOptionsAndSavesAChange()
        ApplicationPriorityManager.ManagerGo = 1
        ApplicationPriorityManager.ManagerSleepInterval = 3000
        Using Options As New ApplicationPriorityManagerOption()
            Options.Show()
            Assert.True(Options.Visible)
            Assert.False(Options.CheckBox1.Checked)
            Assert.True(Options.CheckBox2.Checked)
            Assert.False(Options.CheckBox3.Checked)
            ' ManagerSleepInterval 3000 selects index 3000 / 1000 - 1 = 2, and only CheckBox2 is
            ' checked because only ManagerGo is 1.
            Assert.Equal(2, Options.ListBox1.SelectedIndex)

            ' Index 4 maps back to 5000 ms, and the click toggles CheckBox2 off, so ManagerGo
            ' becomes 0.
            Options.ListBox1.SelectedIndex = 4
            ClickCheckBox(Options.CheckBox2)
            Options.Button1.PerformClick()
            Assert.False(Options.Visible)
        End Using
        Assert.Equal(5000.0, ApplicationPriorityManager.ManagerSleepInterval)
        Assert.Equal(0, ApplicationPriorityManager.ManagerGo)
        ' Clearing and reloading proves both values reached the settings file, not just the Shared
        ' fields.
        ClearSavedValues()
        ApplicationPriorityManager.Loadxml()
        Assert.Equal(5000.0, ApplicationPriorityManager.ManagerSleepInterval)
        Assert.Equal(0, ApplicationPriorityManager.ManagerGo)
    End Sub

    <Fact>
    Public Sub SavingUnchangedOptionsWritesNothing()
        Using Options As New ApplicationPriorityManagerOption()
            Options.Show()
            Options.SaveOption()
            Assert.Equal("なにも変更されてません", Options.ToolStripStatusLabel1.Text)
            Assert.True(Options.Visible)
        End Using
        ' No settings file appeared, so nothing is written when nothing changed.
        Assert.Empty(IO.Directory.GetFiles(Folder))
    End Sub

    <Fact>
    Public Sub ShortcutFlagsMakeAndRemoveTheShortcuts()
        Dim Desktop As String = IO.Path.Combine(Folder, "Desktop")
        Dim StartUp As String = IO.Path.Combine(Folder, "autostart")
        ' The first pass toggles both boxes on from the cleared flags of 0. The second pass loads
        ' the flags the first one saved, so the same clicks toggle them off and remove the
        ' shortcuts.
        For Each Flag As Integer In {1, 0}
            Using Options As New ApplicationPriorityManagerOption()
                Options.Show()
                ' The Shared shortcut folders point into the test folder, so Dispose deletes what
                ' lands there.
                ApplicationPriorityManagerOption.DesktopPath = Desktop
                ApplicationPriorityManagerOption.StartUpPath = StartUp
                ClickCheckBox(Options.CheckBox1)
                ClickCheckBox(Options.CheckBox3)
                Options.Button1.PerformClick()
            End Using
            Assert.Equal(Flag, ApplicationPriorityManager.DesktopShortCutFlag)
            Assert.Equal(Flag, ApplicationPriorityManager.StartUpShortCutFlag)
            For Each Shortcut As String In {IO.Path.Combine(Desktop, "ApplicationPriorityManager.lnk"), IO.Path.Combine(StartUp, "ApplicationPriorityManager.lnk")}
                Assert.Equal(Flag = 1, IO.File.Exists(Shortcut))
                ' The shortcut is plain text holding its target, so the path is searched for
                ' directly.
                If Flag = 1 Then Assert.Contains(ApplicationPriorityManager.ExeFileName, IO.File.ReadAllText(Shortcut))
            Next
        Next
    End Sub

    <Fact>
    Public Sub NewRuleWithTenRulesShowsTheSelfClosingPopupAndChangesNothing()
        For I As Integer = 1 To 10
            SaveRule(I, "app" & I & ".exe", 2)
        Next
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            Setting.ListView1.Items(0).Selected = True
            Dim Clock As Stopwatch = Stopwatch.StartNew()
            Setting.Button1.PerformClick()
            ' All ten slots are full. The elapsed time shows the popup stayed up, then closed
            ' itself without a click.
            Assert.InRange(Clock.ElapsedMilliseconds, 900, 5000)
            Assert.Equal("設定は１０個までしか登録できません", Setting.ToolStripStatusLabel1.Text)
            Assert.Equal(11, Setting.ListView1.Items.Count)
            Assert.Equal("app10.exe", ApplicationPriorityManagerSetting.SelectProcessName(10))
            Assert.Equal(0, ApplicationPriorityManagerSetting.SettingEditFlag)
        End Using
    End Sub
End Class
