''' <summary>
''' Lets the user review and edit up to ten process-priority rules, working on a private copy of the
''' shared setting arrays held by ApplicationPriorityManager. Load copies slots 1 to 10 in and draws
''' them in ListView1; row 0 is a fixed "new entry" row. Editing opens
''' ApplicationPriorityManagerEdit with the chosen slot in SettingEditIndex, and deleting shifts
''' later slots up. SettingEditFlag marks unsaved changes. SavexmlcallProc copies the arrays back
''' and saves, either from the Save button or after the prompt shown on closing.
''' </summary>
Public Class ApplicationPriorityManagerSetting
    ''' <summary>
    ''' The arrays are declared with upper bound 10, so they run 0 to 10; only slots 1 to 10 are
    ''' read or written, and slot 0 is left unused.
    ''' </summary>
    Public Shared SelectProcessFlag(10) As Integer  '選択されたプロセスの設定有無
    Public Shared SelectProcessName(10) As String   '選択されたプロセスの実行ファイル名
    Public Shared SelectProcessEasyDisp(10) As Integer  '選択されたプロセスの制御
    Public Shared SelectProcessManagerComplete(10) As Integer  '確認実行フラグ
    Public Shared SelectLogicName(10) As String '論理を選択した時のイメージ名
    Public Shared SelectLogicStatus(10) As Integer '論理を選択した時の優先度
    Public Shared SelectLogicTrue(10) As Integer '論理の真の処理
    Public Shared SelectLogicFalse(10) As Integer '論理の偽の処理
    ''' <summary>
    ''' Holds the output of StatusNameConvert, which sets it instead of returning a value, so
    ''' callers must read it right after each call.
    ''' </summary>
    Public Shared StatusName As String
    Public Shared SettingEditFlag As Integer ' 0 なし 1 あり
    Public Shared SettingEditIndex As Integer ' ０ならいっぱい で、さらにブランクが探せない  １～１０に変化する場合もある

    ''' <summary>
    ''' The arrays are Shared and outlive the form, so each load refreshes them from the manager and
    ''' clears the edit flag; edits stay local until SavexmlcallProc copies them back.
    ''' </summary>
    Private Sub ApplicationPriorityManagerSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SettingEditFlag = 0
        For i As Integer = 1 To 10
            SelectProcessFlag(i) = ApplicationPriorityManager.SelectProcessFlag(i)
            SelectProcessName(i) = ApplicationPriorityManager.SelectProcessName(i)
            SelectProcessEasyDisp(i) = ApplicationPriorityManager.SelectProcessEasyDisp(i)
            SelectProcessManagerComplete(i) = ApplicationPriorityManager.SelectProcessManagerComplete(i)
            SelectLogicName(i) = ApplicationPriorityManager.SelectLogicName(i)
            SelectLogicStatus(i) = ApplicationPriorityManager.SelectLogicStatus(i)
            SelectLogicTrue(i) = ApplicationPriorityManager.SelectLogicTrue(i)
            SelectLogicFalse(i) = ApplicationPriorityManager.SelectLogicFalse(i)
        Next i
        Call ListViewDrawProc()
        ToolStripStatusLabel1.Text = ""
    End Sub
    Private Sub ApplicationPriorityManagerSetting_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If SettingEditFlag = 1 Then
            If (MessageBox.Show("変更されています。設定を保存しますか？", "保存の確認", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes) Then
                Call SavexmlcallProc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch: row 0 is the "new entry" row, and each slot with a non-empty
    ''' name adds a row. The code addresses that row as Items(I), so list position equals slot
    ''' number only while filled slots run unbroken from 1.
    ''' </summary>
    Public Sub ListViewDrawProc()
        For I As Integer = 0 To 10
            If I = 0 Then
                ListView1.Items.Clear()
                With ListView1
                    .Items.Add("", 0)
                    .Items(0).SubItems.Add("新規編集")
                End With
            Else
                If SelectProcessName(I) = "" Then

                Else
                    With ListView1
                        .Items.Add(CStr(I), I)
                        If SelectProcessFlag(I) = 0 Then
                            .Items(I).SubItems.Add("無効")
                        Else
                            .Items(I).SubItems.Add("有効")
                        End If
                        .Items(I).SubItems.Add(SelectProcessName(I))
                        Call StatusNameConvert(SelectProcessEasyDisp(I))
                        .Items(I).SubItems.Add(StatusName)
                        ' Mode 7 ("condition") shows the logic image name and its three status
                        ' codes; every other mode shows whether monitoring continues after the
                        ' command.
                        If SelectProcessEasyDisp(I) = 7 Then
                            .Items(I).SubItems.Add(SelectLogicName(I))
                            Call StatusNameConvert(SelectLogicStatus(I))
                            .Items(I).SubItems.Add(StatusName)
                            Call StatusNameConvert(SelectLogicTrue(I))
                            .Items(I).SubItems.Add(StatusName)
                            Call StatusNameConvert(SelectLogicFalse(I))
                            .Items(I).SubItems.Add(StatusName)
                        Else
                            If SelectProcessManagerComplete(I) = 0 Then
                                .Items(I).SubItems.Add("指令後監視継続")
                            Else
                                .Items(I).SubItems.Add("指令後監視完了")
                            End If
                        End If
                    End With
                End If
            End If
        Next I
    End Sub


    ''' <summary>
    ''' A selected slot is edited in place; row 0 instead looks for a blank slot. Either way the
    ''' slot number is passed to the edit dialog through SettingEditIndex.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView1.SelectedItems.Count = 0 Then
            ToolStripStatusLabel1.Text = "選択してから【編集】を押してください"
            Exit Sub
        End If
        Dim SelectedItem As ListViewItem = ListView1.SelectedItems(0)
        If SelectedItem.Index <> 0 Then
            SettingEditIndex = SelectedItem.Index
        Else '新規登録の場合
            SettingEditIndex = 0
            ' The loop runs downward and overwrites the index at every blank, so it ends on the
            ' lowest blank slot. If slots 1 to 4 are filled, it ends at 5, which keeps filled
            ' slots contiguous. Each blank slot it passes also has its completion flag set to 1.
            For I As Integer = 10 To 1 Step -1
                If SelectProcessName(I) = "" Then
                    SettingEditIndex = I
                    SelectProcessManagerComplete(I) = 1
                End If
            Next
        End If
        ' Zero means no blank slot was found, so all ten are in use.
        If SettingEditIndex = 0 Then
            ' The WScript.Shell Popup call takes a timeout in seconds (1) and a button type (0, OK
            ' only), so the notice closes by itself.
            CreateObject("WScript.Shell").Popup("設定は１０個までしか登録できません", 1, _
                                        "このメッセージは１秒後自動的に閉じます", 0)
            ToolStripStatusLabel1.Text = "設定は１０個までしか登録できません"
        Else
            Dim EditForm As New ApplicationPriorityManagerEdit()
            EditForm.ShowDialog(Me)
            ' The list is redrawn only if the edit flag is 1 after the dialog closes.
            If SettingEditFlag = 1 Then
                Call ListViewDrawProc()
                ToolStripStatusLabel1.Text = "登録されました"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes a slot by shifting every later slot up one place. For example, deleting slot 3
    ''' copies 4 into 3, and so on up to 10 into 9, then clears slot 10. Row 0 cannot be deleted.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.SelectedItems.Count = 0 Then
            ToolStripStatusLabel1.Text = "選択してから【削除】を押してください"
            Exit Sub
        End If
        Dim SelectedItem As ListViewItem = ListView1.SelectedItems(0)
        If SelectedItem.Index <> 0 Then
            ' Slot 10 has nothing after it, so the shift is skipped and only the clearing below
            ' runs.
            If SelectedItem.Index <> 10 Then
                For J As Integer = SelectedItem.Index To 9
                    Dim K As Integer = J + 1
                    SelectProcessFlag(J) = SelectProcessFlag(K)
                    SelectProcessName(J) = SelectProcessName(K)
                    SelectProcessEasyDisp(J) = SelectProcessEasyDisp(K)
                    SelectProcessManagerComplete(J) = SelectProcessManagerComplete(K)
                    SelectLogicName(J) = SelectLogicName(K)
                    SelectLogicStatus(J) = SelectLogicStatus(K)
                    SelectLogicTrue(J) = SelectLogicTrue(K)
                    SelectLogicFalse(J) = SelectLogicFalse(K)
                Next J
            End If
            SelectProcessFlag(10) = 0
            SelectProcessName(10) = ""
            SelectProcessEasyDisp(10) = 0
            SelectProcessManagerComplete(10) = 0
            SelectLogicName(10) = ""
            SelectLogicStatus(10) = 0
            SelectLogicTrue(10) = 0
            SelectLogicFalse(10) = 0
            ' Marks the change as unsaved, so closing the form will ask whether to save.
            SettingEditFlag = 1
            Call ListViewDrawProc()
            ToolStripStatusLabel1.Text = "削除されました"
        Else
            ToolStripStatusLabel1.Text = "新規編集は削除できません"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If (MessageBox.Show("設定を保存しますか？", "保存の確認", MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes) Then
            Call SavexmlcallProc()
            ToolStripStatusLabel1.Text = "保存されました"
            ' SavexmlcallProc has already reset the edit flag, so the FormClosing handler
            ' triggered by this Close does not ask again.
            Me.Close()
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies all ten slots back to the manager, counts the enabled ones (flag equal to 1) into
    ''' validCount, then has the manager write its settings. Clearing the flag afterwards marks the
    ''' state as saved.
    ''' </summary>
    Public Sub SavexmlcallProc()
        ApplicationPriorityManager.validCount = 0
        For I As Integer = 1 To 10
            If SelectProcessFlag(I) = 1 Then ApplicationPriorityManager.validCount += 1
            ApplicationPriorityManager.SelectProcessFlag(I) = SelectProcessFlag(I)
            ApplicationPriorityManager.SelectProcessName(I) = SelectProcessName(I)
            ApplicationPriorityManager.SelectProcessEasyDisp(I) = SelectProcessEasyDisp(I)
            ApplicationPriorityManager.SelectProcessManagerComplete(I) = SelectProcessManagerComplete(I)
            ApplicationPriorityManager.SelectLogicName(I) = SelectLogicName(I)
            ApplicationPriorityManager.SelectLogicStatus(I) = SelectLogicStatus(I)
            ApplicationPriorityManager.SelectLogicTrue(I) = SelectLogicTrue(I)
            ApplicationPriorityManager.SelectLogicFalse(I) = SelectLogicFalse(I)
        Next I
        ApplicationPriorityManager.Savexml()
        SettingEditFlag = 0
    End Sub

    ''' <summary>
    ''' Maps a status or mode code to its display label in StatusName: 0 none, 1 stop, 2 to 6 high
    ''' down to low priority, and 7 condition.
    ''' </summary>
    Public Sub StatusNameConvert(ByVal SelecterCode As Integer)
        Select Case SelecterCode
            Case 0
                StatusName = "なし"
            Case 1
                StatusName = "停止"
            Case 2
                StatusName = "高"
            Case 3
                StatusName = "通常以上"
            Case 4
                StatusName = "通常"
            Case 5
                StatusName = "通常以下"
            Case 6
                StatusName = "低"
            Case 7
                StatusName = "条件"
            ' Any code outside 0 to 7 is shown as "unknown" rather than raising an error.
            Case Else
                StatusName = "不明"
        End Select
    End Sub

End Class
