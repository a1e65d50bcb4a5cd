' Edits one entry of the priority settings held in ApplicationPriorityManagerSetting's parallel
' arrays. On load, the form copies the entry at that form's SettingEditIndex into its own shared
' fields and shows them in the controls. Button1 validates the inputs, compares them with the
' stored entry, raises the setting form's SettingEditFlag if any field differs, then writes every
' field back and closes. ListBox2 item 6, stored as 7, switches the form to conditional mode:
' ConditionSelectSet shows the condition inputs, and ConditionUnselection shows the completion
' check box instead.
Imports System
Imports System.IO

Public Class ApplicationPriorityManagerEdit

    ''' <summary>
    ''' Shared working copy of the entry being edited. Load fills it and Button1 writes it back to
    ''' the same array index.
    ''' </summary>
    Public Shared SelectProcessFlag As Integer
    Public Shared SelectProcessName As String
    Public Shared SelectProcessEasyDisp As Integer
    Public Shared SelectProcessManagerComplete As Integer
    Public Shared SelectLogicName As String
    Public Shared SelectLogicStatus As Integer
    Public Shared SelectLogicTrue As Integer
    Public Shared SelectLogicFalse As Integer
    ''' <summary>
    ''' Set to 1 when any saved field differs from the stored entry. It is passed to the setting
    ''' form only as 1.
    ''' </summary>
    Public Shared SettingEditFlag As Integer
    ''' <summary>
    ''' Index into the setting arrays, copied once at load. Button1 reads and writes through this
    ''' copy.
    ''' </summary>
    Public Shared SettingEditIndex As Integer

    Private Sub ApplicationPriorityManagerEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Index As Integer

        SettingEditFlag = 0
        ' The setting form must set its SettingEditIndex before this form loads, because every
        ' array read below uses it.
        SettingEditIndex = ApplicationPriorityManagerSetting.SettingEditIndex
        Index = SettingEditIndex
        SelectProcessFlag = ApplicationPriorityManagerSetting.SelectProcessFlag(Index)
        SelectProcessName = ApplicationPriorityManagerSetting.SelectProcessName(Index)
        SelectProcessEasyDisp = ApplicationPriorityManagerSetting.SelectProcessEasyDisp(Index)
        SelectProcessManagerComplete = ApplicationPriorityManagerSetting.SelectProcessManagerComplete(Index)
        SelectLogicName = ApplicationPriorityManagerSetting.SelectLogicName(Index)
        SelectLogicStatus = ApplicationPriorityManagerSetting.SelectLogicStatus(Index)
        SelectLogicTrue = ApplicationPriorityManagerSetting.SelectLogicTrue(Index)
        SelectLogicFalse = ApplicationPriorityManagerSetting.SelectLogicFalse(Index)

        TextBox1.Text = Index

        ListBox1.ClearSelected()
        ' SelectProcessFlag is kept as a 0-based list index, so it must be a valid ListBox1 item
        ' or SetSelected throws.
        ListBox1.SetSelected(SelectProcessFlag, True)

        TextBox2.Text = SelectProcessName

        ListBox2.ClearSelected()
        ' EasyDisp and LogicStatus are stored 1-based, with 0 meaning nothing selected. For
        ' example, a stored 3 selects item 2, and a stored 0 leaves the list empty, which Button1
        ' then rejects.
        If (SelectProcessEasyDisp <> 0) Then
            ListBox2.SetSelected(SelectProcessEasyDisp - 1, True)
        End If

        If (SelectProcessManagerComplete = 0) Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If

        TextBox3.Text = SelectLogicName

        ListBox3.ClearSelected()
        If (SelectLogicStatus <> 0) Then
            ListBox3.SetSelected(SelectLogicStatus - 1, True)
        End If

        ListBox4.ClearSelected()
        ' LogicTrue and LogicFalse are stored 0-based, so even a non-conditional entry, saved with
        ' 0, shows item 0 selected.
        ListBox4.SetSelected(SelectLogicTrue, True)

        ListBox5.ClearSelected()
        ListBox5.SetSelected(SelectLogicFalse, True)

        ' A stored value of 7 is ListBox2 item 6 after the 1-based offset, the same case that
        ' ListBox2_SelectedIndexChanged tests.
        If (SelectProcessEasyDisp = 7) Then
            ConditionSelectSet()
        Else
            ConditionUnselection()
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub ApplicationPriorityManagerEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Index As Integer

        '入力値チェック
        '有効無効
        If (ListBox1.SelectedItems.Count = 0) Then
            ToolStripStatusLabel1.Text = "有効／無効のどちらかを選択してください"
            Exit Sub
        End If

        '監視するイメージ名
        If (TextBox2.Text = "") Then
            ToolStripStatusLabel1.Text = "監視するイメージ名を入力してください"
            Exit Sub
        End If
        ' GetExtension returns an empty string when the name has no extension, so "notepad" is
        ' rejected while "notepad.exe" passes.
        If (System.IO.Path.GetExtension(TextBox2.Text) = "") Then
            ToolStripStatusLabel1.Text = "監視するイメージ名に拡張子がありません"
            Exit Sub
        End If

        '除外対象以外であること
        For Index = 1 To ExcludeProcessNameCount
            If (ExcludeProcessName(Index) = TextBox2.Text) Then
                ToolStripStatusLabel1.Text = "監視するイメージ名は除外対象です"
                Exit Sub
            End If
        Next Index

        '指令
        If (ListBox2.SelectedItems.Count = 0) Then
            ToolStripStatusLabel1.Text = "指令を選択してください"
            Exit Sub
        End If

        '条件がある場合に
        If (ListBox2.SelectedIndex = 6) Then

            '条件対象のイメージ名
            If (TextBox3.Text = "") Then
                ToolStripStatusLabel1.Text = "条件対象のイメージ名を入力してください"
                Exit Sub
            End If
            If (System.IO.Path.GetExtension(TextBox3.Text) = "") Then
                ToolStripStatusLabel1.Text = "条件対象のイメージ名に拡張子がありません"
                Exit Sub
            End If

            '条件対象のイメージ名が監視と異なること
            If (TextBox2.Text = TextBox3.Text) Then
                ToolStripStatusLabel1.Text = "監視と条件対象のイメージ名が同じです"
                Exit Sub
            End If

            '除外対象以外であること
            For Index = 1 To ExcludeProcessNameCount
                If (ExcludeProcessName(Index) = TextBox3.Text) Then
                    ToolStripStatusLabel1.Text = "条件対象のイメージ名は除外対象です"
                    Exit Sub
                End If
            Next Index

            '条件判断
            If (ListBox3.SelectedItems.Count = 0) Then
                ToolStripStatusLabel1.Text = "条件判断を選択してください"
                Exit Sub
            End If

            '真の条件指令
            If (ListBox4.SelectedItems.Count = 0) Then
                ToolStripStatusLabel1.Text = "真の条件指令を選択してください"
                Exit Sub
            End If

            '偽の条件指令
            If (ListBox5.SelectedItems.Count = 0) Then
                ToolStripStatusLabel1.Text = "偽の条件指令を選択してください"
                Exit Sub
            End If

            ' Conditional entries are always saved with completion set to 1, whatever the hidden
            ' check box showed.
            SelectProcessManagerComplete = 1
            CheckBox1.Checked = True
        Else
            ' Non-conditional entries store condition defaults (empty name, zeros). The hidden
            ' controls are reset to match, so they agree with the stored values.
            SelectLogicName = ""
            SelectLogicStatus = 0
            SelectLogicTrue = 0
            SelectLogicFalse = 0

            TextBox3.Text = ""

            ListBox3.ClearSelected()

            ListBox4.ClearSelected()
            ListBox4.SetSelected(SelectLogicTrue, True)

            ListBox5.ClearSelected()
            ListBox5.SetSelected(SelectLogicFalse, True)
        End If

        ' Copies the inputs back into the working fields. EasyDisp adds 1 to return to 1-based
        ' storage; for example, item 6 is saved as 7.
        SelectProcessFlag = ListBox1.SelectedIndex
        SelectProcessName = TextBox2.Text
        SelectProcessEasyDisp = ListBox2.SelectedIndex + 1

        ' Reads the condition controls only in conditional mode. Otherwise the defaults set above
        ' stay.
        If (ListBox2.SelectedIndex = 6) Then
            SelectLogicName = TextBox3.Text
            SelectLogicStatus = ListBox3.SelectedIndex + 1
            SelectLogicTrue = ListBox4.SelectedIndex
            SelectLogicFalse = ListBox5.SelectedIndex
        Else
            ' The check box decides completion only outside conditional mode, where it is visible.
            If (CheckBox1.Checked = False) Then
                SelectProcessManagerComplete = 0
            Else
                SelectProcessManagerComplete = 1
            End If
        End If

        ' Change detection must run before the write-back below; afterwards the stored values
        ' would equal the new ones and no change could be seen.
        Index = SettingEditIndex
        SettingEditFlag = 0
        If (SelectProcessFlag <> ApplicationPriorityManagerSetting.SelectProcessFlag(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectProcessName <> ApplicationPriorityManagerSetting.SelectProcessName(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectProcessEasyDisp <> ApplicationPriorityManagerSetting.SelectProcessEasyDisp(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectProcessManagerComplete <> ApplicationPriorityManagerSetting.SelectProcessManagerComplete(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectLogicName <> ApplicationPriorityManagerSetting.SelectLogicName(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectLogicStatus <> ApplicationPriorityManagerSetting.SelectLogicStatus(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectLogicTrue <> ApplicationPriorityManagerSetting.SelectLogicTrue(Index)) Then
            SettingEditFlag = 1
        End If
        If (SelectLogicFalse <> ApplicationPriorityManagerSetting.SelectLogicFalse(Index)) Then
            SettingEditFlag = 1
        End If

        ' The setting form's flag is only ever raised here, never cleared, so an unchanged save
        ' does not hide an earlier edit.
        If (SettingEditFlag = 1) Then
            ApplicationPriorityManagerSetting.SettingEditFlag = 1
        End If

        Index = SettingEditIndex
        ' Overwrites all eight arrays at the edited index, even when nothing changed.
        ApplicationPriorityManagerSetting.SelectProcessFlag(Index) = SelectProcessFlag
        ApplicationPriorityManagerSetting.SelectProcessName(Index) = SelectProcessName
        ApplicationPriorityManagerSetting.SelectProcessEasyDisp(Index) = SelectProcessEasyDisp
        ApplicationPriorityManagerSetting.SelectProcessManagerComplete(Index) = SelectProcessManagerComplete
        ApplicationPriorityManagerSetting.SelectLogicName(Index) = SelectLogicName
        ApplicationPriorityManagerSetting.SelectLogicStatus(Index) = SelectLogicStatus
        ApplicationPriorityManagerSetting.SelectLogicTrue(Index) = SelectLogicTrue
        ApplicationPriorityManagerSetting.SelectLogicFalse(Index) = SelectLogicFalse

        ' Saving ends the dialog. A failed validation above leaves it open with the message in the
        ' status label.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels by closing without touching the setting arrays. The working fields may still hold
    ''' values loaded for this entry.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches the visible control set as the user changes the command, using the same index 6
    ''' test that Button1 uses.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If (ListBox2.SelectedIndex = 6) Then
            ConditionSelectSet()
        Else
            ConditionUnselection()
        End If
    End Sub

    ''' <summary>
    ''' Conditional mode: shows the condition inputs and their labels, and hides the completion
    ''' check box, which does not apply here.
    ''' </summary>
    Sub ConditionSelectSet()
        GroupBox1.Visible = True
        TextBox3.Visible = True
        ListBox3.Visible = True
        ListBox4.Visible = True
        ListBox5.Visible = True

        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True

        GroupBox2.Visible = False
        CheckBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Restores the check box from the working field rather than from the control. Toggles the user
    ''' made before choosing another command are replaced by the loaded value.
    ''' </summary>
    Sub ConditionUnselection()
        GroupBox2.Visible = True
        CheckBox1.Visible = True
        If (SelectProcessManagerComplete = 0) Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If

        GroupBox1.Visible = False
        TextBox3.Visible = False
        ListBox3.Visible = False
        ListBox4.Visible = False
        ListBox5.Visible = False

        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
    End Sub
End Class
