''' <summary>
''' Tests the rule list and its edit dialog. The list copies the saved rules into
''' ApplicationPriorityManagerSetting's own Shared slots as it loads, the edit dialog changes those
''' copies, and SettingEditFlag marks that they differ from what was saved. The last test saves
''' through the list and reads the file back.
''' </summary>
Public Class RuleTests
    Inherits FormTest

    <Fact>
    Public Sub RuleListShowsSavedRules()
        SaveRule(1, "notepad.exe", 2)
        SaveRule(2, "calc.exe", 6)
        ApplicationPriorityManager.SelectProcessFlag(2) = 0
        ApplicationPriorityManager.SelectProcessManagerComplete(2) = 0
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            ' Row 0 is the new-edit entry with no number, and the empty slots 3 to 10 add no row.
            ' EasyDisp 2 shows as 高 and 6 as 低, and the completion flag picks the last column's
            ' text.
            Assert.Equal(3, Setting.ListView1.Items.Count)
            Assert.Equal({"", "新規編集"}, Row(Setting, 0))
            Assert.Equal({"1", "有効", "notepad.exe", "高", "指令後監視完了"}, Row(Setting, 1))
            Assert.Equal({"2", "無効", "calc.exe", "低", "指令後監視継続"}, Row(Setting, 2))
        End Using
    End Sub

    <Fact>
    Public Sub NewRuleIsRegisteredThroughEditDialog()
        SaveRule(1, "notepad.exe", 2)
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            Setting.ListView1.Items(0).Selected = True
            ' The button opens the edit dialog modally and returns only when it closes, so the
            ' handler must be registered first. Its timer then fills the fields and presses OK.
            OnDialog(Of ApplicationPriorityManagerEdit)(
                Sub(Edit)
                    Edit.ListBox1.SelectedIndex = 1
                    Edit.TextBox2.Text = "calc.exe"
                    ' Index 3 shows as 通常. The dialog stores index + 1 as EasyDisp, as index 5
                    ' becoming 6 below shows.
                    Edit.ListBox2.SelectedIndex = 3
                    Edit.Button1.PerformClick()
                End Sub)
            Setting.Button1.PerformClick()
            Assert.Equal("登録されました", Setting.ToolStripStatusLabel1.Text)
            Assert.Equal({"2", "有効", "calc.exe", "通常", "指令後監視完了"}, Row(Setting, 2))
            ' The saved rules change only when the list is saved.
            Assert.Null(ApplicationPriorityManager.SelectProcessName(2))
            ' SettingEditFlag is Shared and ClearSavedValues does not reset it, so it is cleared
            ' here before the next test.
            ApplicationPriorityManagerSetting.SettingEditFlag = 0
        End Using
    End Sub

    <Fact>
    Public Sub ExistingRuleIsChangedAndAnUnchangedOneIsNotFlagged()
        SaveRule(1, "notepad.exe", 2)
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            Setting.ListView1.Items(1).Selected = True
            ' Pressing OK with nothing changed leaves SettingEditFlag at 0 and the status text
            ' empty.
            OnDialog(Of ApplicationPriorityManagerEdit)(Sub(Edit) Edit.Button1.PerformClick())
            Setting.Button1.PerformClick()
            Assert.Equal(0, ApplicationPriorityManagerSetting.SettingEditFlag)
            Assert.Equal("", Setting.ToolStripStatusLabel1.Text)

            OnDialog(Of ApplicationPriorityManagerEdit)(
                Sub(Edit)
                    ' Index 5 is stored as EasyDisp 6, and unchecking CheckBox1 turns the last
                    ' column to 指令後監視継続.
                    Edit.ListBox2.SelectedIndex = 5
                    Edit.CheckBox1.Checked = False
                    Edit.Button1.PerformClick()
                End Sub)
            Setting.Button1.PerformClick()
            Assert.Equal(1, ApplicationPriorityManagerSetting.SettingEditFlag)
            Assert.Equal({"1", "有効", "notepad.exe", "低", "指令後監視継続"}, Row(Setting, 1))
            ' The change lands in the list's own slot, not in ApplicationPriorityManager's.
            Assert.Equal(6, ApplicationPriorityManagerSetting.SelectProcessEasyDisp(1))
            ApplicationPriorityManagerSetting.SettingEditFlag = 0
        End Using
    End Sub

    <Fact>
    Public Sub ConditionRuleIsStoredAndShownWithItsCondition()
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            Setting.ListView1.Items(0).Selected = True
            OnDialog(Of ApplicationPriorityManagerEdit)(
                Sub(Edit)
                    Edit.ListBox1.SelectedIndex = 1
                    Edit.TextBox2.Text = "notepad.exe"
                    ' Index 6 is the condition kind, EasyDisp 7, whose row carries the condition
                    ' target and its three levels.
                    Edit.ListBox2.SelectedIndex = 6
                    Edit.TextBox3.Text = "calc.exe"
                    Edit.ListBox3.SelectedIndex = 3
                    Edit.ListBox4.SelectedIndex = 2
                    Edit.ListBox5.SelectedIndex = 6
                    Edit.Button1.PerformClick()
                End Sub)
            Setting.Button1.PerformClick()
            Assert.Equal({"1", "有効", "notepad.exe", "条件", "calc.exe", "通常", "高", "低"}, Row(Setting, 1))
            Assert.Equal(7, ApplicationPriorityManagerSetting.SelectProcessEasyDisp(1))
            Assert.Equal("calc.exe", ApplicationPriorityManagerSetting.SelectLogicName(1))
            ' ListBox3 index 3 is stored as status 4, while ListBox4 and ListBox5 store their
            ' index as it is.
            Assert.Equal(4, ApplicationPriorityManagerSetting.SelectLogicStatus(1))
            Assert.Equal(2, ApplicationPriorityManagerSetting.SelectLogicTrue(1))
            Assert.Equal(6, ApplicationPriorityManagerSetting.SelectLogicFalse(1))
            ' The completion flag is 1 even though CheckBox1 was never touched.
            Assert.Equal(1, ApplicationPriorityManagerSetting.SelectProcessManagerComplete(1))
            ApplicationPriorityManagerSetting.SettingEditFlag = 0
        End Using
    End Sub

    ''' <summary>
    ''' Each case breaks one check: a name without extension, an excluded name, a condition target
    ''' equal to the watched name, and an excluded condition target.
    ''' </summary>
    <Theory>
    <InlineData("notepad", "", "監視するイメージ名に拡張子がありません")>
    <InlineData("svchost.exe", "", "監視するイメージ名は除外対象です")>
    <InlineData("calc.exe", "calc.exe", "監視と条件対象のイメージ名が同じです")>
    <InlineData("calc.exe", "lsass.exe", "条件対象のイメージ名は除外対象です")>
    Public Sub EditChecksLeaveTheRuleUnchangedAndSayWhy(Name As String, ConditionName As String, Message As String)
        SaveRule(1, "notepad.exe", 2)
        ' The dialog opens with Show and a hand-set SettingEditIndex, so it edits slot 1 without
        ' blocking. The list is shown first so that slot 1 holds the saved rule.
        Using Setting As New ApplicationPriorityManagerSetting(), Edit As New ApplicationPriorityManagerEdit()
            Setting.Show()
            ApplicationPriorityManagerSetting.SettingEditIndex = 1
            Edit.Show()
            Edit.TextBox2.Text = Name
            If ConditionName <> "" Then
                Edit.ListBox2.SelectedIndex = 6
                Edit.TextBox3.Text = ConditionName
            End If
            Edit.Button1.PerformClick()
            Assert.Equal(Message, Edit.ToolStripStatusLabel1.Text)
            ' A failed check keeps the dialog open and leaves slot 1 and SettingEditFlag
            ' untouched.
            Assert.True(Edit.Visible)
            Assert.Equal("notepad.exe", ApplicationPriorityManagerSetting.SelectProcessName(1))
            Assert.Equal(2, ApplicationPriorityManagerSetting.SelectProcessEasyDisp(1))
            Assert.Equal(0, ApplicationPriorityManagerSetting.SettingEditFlag)
        End Using
    End Sub

    <Fact>
    Public Sub DeletedRuleIsRemovedAndLaterOnesMoveUp()
        SaveRule(1, "a.exe", 2)
        SaveRule(2, "b.exe", 3)
        SaveRule(3, "c.exe", 4)
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            ' The first two presses fail: first nothing is selected, then only the new-edit row.
            Setting.Button2.PerformClick()
            Assert.Equal("選択してから【削除】を押してください", Setting.ToolStripStatusLabel1.Text)
            Setting.ListView1.Items(0).Selected = True
            Setting.Button2.PerformClick()
            Assert.Equal("新規編集は削除できません", Setting.ToolStripStatusLabel1.Text)

            ' Row 2 is b.exe in slot 2. After deletion c.exe moves up from slot 3 and is
            ' renumbered 2, leaving three rows.
            Setting.ListView1.Items(2).Selected = True
            Setting.Button2.PerformClick()
            Assert.Equal("削除されました", Setting.ToolStripStatusLabel1.Text)
            Assert.Equal(3, Setting.ListView1.Items.Count)
            Assert.Equal({"2", "有効", "c.exe", "通常", "指令後監視完了"}, Row(Setting, 2))
            Assert.Equal("c.exe", ApplicationPriorityManagerSetting.SelectProcessName(2))
            Assert.Equal(1, ApplicationPriorityManagerSetting.SettingEditFlag)
            ApplicationPriorityManagerSetting.SettingEditFlag = 0
        End Using
    End Sub

    <Fact>
    Public Sub SavedRulesAndOptionsComeBackWhenTheFileIsRead()
        ' The fresh folder has no settings file yet, so Loadxml exits and the cleared values stay.
        ApplicationPriorityManager.Loadxml()
        SaveRule(1, "notepad.exe", 2)
        SaveRule(2, "calc.exe", 7)
        ApplicationPriorityManager.SelectProcessFlag(2) = 0
        ApplicationPriorityManager.SelectLogicName(2) = "explorer.exe"
        ApplicationPriorityManager.SelectLogicStatus(2) = 4
        ApplicationPriorityManager.SelectLogicTrue(2) = 2
        ApplicationPriorityManager.SelectLogicFalse(2) = 6
        ApplicationPriorityManager.ManagerGo = 1
        ApplicationPriorityManager.ManagerSleepInterval = 5000
        Using Setting As New ApplicationPriorityManagerSetting()
            Setting.Show()
            Setting.SavexmlcallProc()
        End Using
        ClearSavedValues()
        ApplicationPriorityManager.Loadxml()
        ' Only slot 1 has SelectProcessFlag 1, so one valid rule is counted.
        Assert.Equal(1, ApplicationPriorityManager.validCount)
        Assert.Equal("notepad.exe", ApplicationPriorityManager.SelectProcessName(1))
        Assert.Equal(2, ApplicationPriorityManager.SelectProcessEasyDisp(1))
        Assert.Equal(1, ApplicationPriorityManager.SelectProcessManagerComplete(1))
        Assert.Equal(0, ApplicationPriorityManager.SelectProcessFlag(2))
        Assert.Equal("explorer.exe", ApplicationPriorityManager.SelectLogicName(2))
        Assert.Equal(4, ApplicationPriorityManager.SelectLogicStatus(2))
        Assert.Equal(2, ApplicationPriorityManager.SelectLogicTrue(2))
        Assert.Equal(6, ApplicationPriorityManager.SelectLogicFalse(2))
        ' Slot 3 was never set and comes back as an empty string, not Nothing.
        Assert.Equal("", ApplicationPriorityManager.SelectProcessName(3))
        Assert.Equal(1, ApplicationPriorityManager.ManagerGo)
        Assert.Equal(5000.0, ApplicationPriorityManager.ManagerSleepInterval)
    End Sub
End Class
