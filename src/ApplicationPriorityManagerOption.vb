' Settings from the main form are copied into this form's shared fields, shown as three checkboxes
' and a list selection, and changed only in those copies until a save. SaveOption compares each
' copy with the main form's value, creates or deletes the desktop and startup shortcut files for
' changed flags, and only when no shortcut step set ApplicationError writes the copies back and
' calls Savexml. ApplicationError is also set by Load when a folder cannot be found, and then
' Shown closes the form and FormClosing skips its save prompt. SaveOptionFlag marks a finished
' save so closing does not ask again.
Option Explicit On

Public Class ApplicationPriorityManagerOption
    ''' <summary>
    ''' Holds 0 or 1, where 1 means a folder lookup or a shortcut create or save failed. Being
    ''' shared, it outlives the form, so Load resets it.
    ''' </summary>
    Public Shared ApplicationError As Integer
    ''' <summary>
    ''' Set to 1 only after a successful save and read by FormClosing.
    ''' </summary>
    Public Shared SaveOptionFlag As Integer
    ''' <summary>
    ''' Copies of the main form's 0/1 flags. Load treats any nonzero value as checked.
    ''' </summary>
    Public Shared DesktopShortCutFlag, ManagerGo, StartUpShortCutFlag As Integer
    ''' <summary>
    ''' Interval in milliseconds, kept as whole seconds so that it matches list index plus one.
    ''' </summary>
    Public Shared ManagerSleepInterval As Double
    Public Shared ExeFileName, ExeFilePath, DesktopPath, StartUpPath As String

    Private Sub ApplicationPriorityManagerOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shared fields keep values from an earlier opening, so each load resets both status
        ' fields and copies the settings again.
        ApplicationError = 0
        SaveOptionFlag = 0
        DesktopShortCutFlag = ApplicationPriorityManager.DesktopShortCutFlag
        ManagerGo = ApplicationPriorityManager.ManagerGo
        StartUpShortCutFlag = ApplicationPriorityManager.StartUpShortCutFlag
        ManagerSleepInterval = ApplicationPriorityManager.ManagerSleepInterval
        ExeFileName = ApplicationPriorityManager.ExeFileName
        ExeFilePath = ApplicationPriorityManager.ExeFilePath

        If DesktopShortCutFlag = 0 Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If
        If ManagerGo = 0 Then
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True
        End If
        If StartUpShortCutFlag = 0 Then
            CheckBox3.Checked = False
        Else
            CheckBox3.Checked = True
        End If
        ListBox1.ClearSelected()
        ' The list index is the seconds minus one, so 3000 gives CInt(3) - 1 = index 2. The stored
        ' interval must map to an existing item, or SetSelected rejects the index. Selecting
        ' raises SelectedIndexChanged, which rebuilds the interval from the index: 2500 rounds by
        ' CInt to 2, index 1, giving 2000.
        ListBox1.SetSelected(CInt(ManagerSleepInterval / 1000) - 1, True)

        ' Clears any prompt that the selection handler wrote while the selection was being reset.
        ToolStripStatusLabel1.Text = ""

        DesktopPath = ""
        ' On failure, ApplicationError stays 1 and Exit Sub skips the startup lookup. Shown then
        ' closes the form.
        DesktopPathGet()
        If DesktopPath = "" Then
            ApplicationError = 1
            MsgBox("デスクトップの場所が不明です")
            Exit Sub
        End If

        StartUpPath = ""
        StartUpPathGet()
        If StartUpPath = "" Then
            ApplicationError = 1
            MsgBox("スタートアップの場所が不明です")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Any exception leaves DesktopPath empty, and Load treats empty as failure.
    ''' </summary>
    Public Sub DesktopPathGet()
        Try
            DesktopPath = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Catch exception As Exception
            DesktopPath = ""
        End Try
    End Sub
    ''' <summary>
    ''' As with DesktopPathGet, an exception leaves StartUpPath empty to signal failure.
    ''' </summary>
    Public Sub StartUpPathGet()
        Try
            StartUpPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            ' Mono has no startup folder: take a Linux desktop's, autostart in the user's settings folder.
            If StartUpPath = "" Then StartUpPath = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "autostart")
        Catch exception As Exception
            StartUpPath = ""
        End Try
    End Sub
    ''***デスクトップショートカット作成Sub
    Public Sub CreateDeskTopShortCut()
        ' The WScript.Shell COM object is used late-bound. Getting the shortcut object and saving
        ' it are separate steps, and each failure sets ApplicationError, which SaveOption checks
        ' after both shortcut steps.
        Dim WshShell, Shortcut As Object
        Try
            WshShell = CreateObject("WScript.Shell")
            Shortcut = WshShell.CreateShortcut(DesktopPath & "\" & "ApplicationPriorityManager.lnk")
        Catch exception As Exception
            ApplicationError = 1
            MsgBox("デスクトップへのショートカット作成に失敗しました")
            Exit Sub
        End Try
        Try
            With Shortcut
                ' Both values were copied from the main form in Load.
                .TargetPath = ExeFileName
                .WorkingDirectory = ExeFilePath
                .Save()
            End With
        Catch exception As Exception
            ApplicationError = 1
            MsgBox("デスクトップへのショートカット保存に失敗しました")
            Exit Sub
        End Try
    End Sub
    ''***スタートアップショートカット作成Sub
    Public Sub CreateStartUpShortCut()
        ' Uses the same file name as the delete routine, so a later delete finds the shortcut this
        ' creates.
        Dim WshShell, Shortcut As Object
        Try
            WshShell = CreateObject("WScript.Shell")
            Shortcut = WshShell.CreateShortcut(StartUpPath & "\" & "ApplicationPriorityManager.lnk")
        Catch exception As Exception
            ApplicationError = 1
            MsgBox("スタートアップへのショートカット作成に失敗しました")
            Exit Sub
        End Try
        Try
            With Shortcut
                .TargetPath = ExeFileName
                .WorkingDirectory = ExeFilePath
                .Save()
            End With
        Catch exception As Exception
            ApplicationError = 1
            MsgBox("スタートアップへのショートカット保存に失敗しました")
            Exit Sub
        End Try
    End Sub
    ''***デスクトップショートカット削除Sub
    Public Sub DeleteDeskTopShortCut()
        Try
            ' File.Delete does nothing when the file is absent. Any exception is swallowed without
            ' setting ApplicationError, so a failed delete still lets the save go on.
            System.IO.File.Delete(DesktopPath & "\" & "ApplicationPriorityManager.lnk")
        Catch exception As Exception
        End Try
    End Sub
    ''***スタートアップショートカット削除Sub
    Public Sub DeleteStartUpShortCut()
        Try
            System.IO.File.Delete(StartUpPath & "\" & "ApplicationPriorityManager.lnk")
        Catch exception As Exception
        End Try
    End Sub
    Private Sub ApplicationPriorityManagerOption_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shown runs after Load, so a form whose folder lookup failed closes as soon as it first
        ' appears.
        If ApplicationError = 1 Then
            Me.Close()
        End If
    End Sub
    
    Private Sub ApplicationPriorityManagerOption_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ''***登録されていなくて変更点があったら、登録するか確認する
        If SaveOptionFlag = 0 And ApplicationError = 0 Then
            If DesktopShortCutFlag <> ApplicationPriorityManager.DesktopShortCutFlag Or ManagerGo <> ApplicationPriorityManager.ManagerGo _
    Or StartUpShortCutFlag <> ApplicationPriorityManager.StartUpShortCutFlag Or ManagerSleepInterval <> ApplicationPriorityManager.ManagerSleepInterval Then
                If MessageBox.Show("変更されています。設定を保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
                    SaveOption()
                End If
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveOption()
    End Sub
    Public Sub SaveOption()
        ' Guards against an empty list selection.
        If ListBox1.SelectedItems.Count = 0 Then
            ToolStripStatusLabel1.Text = "インターバルは１～９を選択してください"
            Exit Sub
        End If
        ''***一つも変更がなかったらもどる
        If DesktopShortCutFlag = ApplicationPriorityManager.DesktopShortCutFlag And ManagerGo = ApplicationPriorityManager.ManagerGo _
    And StartUpShortCutFlag = ApplicationPriorityManager.StartUpShortCutFlag And ManagerSleepInterval = ApplicationPriorityManager.ManagerSleepInterval Then
            ToolStripStatusLabel1.Text = "なにも変更されてません"
            Exit Sub
        End If
        ''***変更があったものを登録
        ' A failure of an earlier press is cleared, so a press after its cause is fixed can save.
        ApplicationError = 0
        ' Shortcut files are handled first, and only for flags that differ. ManagerGo has no file
        ' action.
        If DesktopShortCutFlag <> ApplicationPriorityManager.DesktopShortCutFlag Then
            If DesktopShortCutFlag = 0 Then
                DeleteDeskTopShortCut()
            Else
                CreateDeskTopShortCut()
            End If
        End If
        If StartUpShortCutFlag <> ApplicationPriorityManager.StartUpShortCutFlag Then
            If StartUpShortCutFlag = 0 Then
                DeleteStartUpShortCut()
            Else
                CreateStartUpShortCut()
            End If
        End If
        ' Stops before any write-back, so after a failure the main form's values stay as they were
        ' and the user can press save again.
        If ApplicationError = 1 Then
            ToolStripStatusLabel1.Text = "登録時にエラーが発生しました"
            Exit Sub
        End If
        ' The write-back must come before Savexml, which is called on the main form after its
        ' shared fields are updated.
        If DesktopShortCutFlag <> ApplicationPriorityManager.DesktopShortCutFlag Then
            ApplicationPriorityManager.DesktopShortCutFlag = DesktopShortCutFlag
        End If
        If ManagerGo <> ApplicationPriorityManager.ManagerGo Then
            ApplicationPriorityManager.ManagerGo = ManagerGo
        End If
        If StartUpShortCutFlag <> ApplicationPriorityManager.StartUpShortCutFlag Then
            ApplicationPriorityManager.StartUpShortCutFlag = StartUpShortCutFlag
        End If
        If ManagerSleepInterval <> ApplicationPriorityManager.ManagerSleepInterval Then
            ApplicationPriorityManager.ManagerSleepInterval = ManagerSleepInterval
        End If
        ApplicationPriorityManager.Savexml()
        ' Set before Close so FormClosing does not prompt again.
        SaveOptionFlag = 1
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Click fires after a user toggle has changed Checked, so the new state is read. Load sets
    ''' Checked in code, which does not raise Click, so the copies are not changed during load.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = False Then
            DesktopShortCutFlag = 0
        Else
            DesktopShortCutFlag = 1
        End If
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked = False Then
            ManagerGo = 0
        Else
            ManagerGo = 1
        End If
    End Sub

    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox3.Checked = False Then
            StartUpShortCutFlag = 0
        Else
            StartUpShortCutFlag = 1
        End If
    End Sub

    ''' <summary>
    ''' With nothing selected, the previous interval is kept.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItems.Count = 0 Then
            ToolStripStatusLabel1.Text = "インターバルは１～９を選択してください"
            Exit Sub
        End If
        ' The list index maps to seconds, so index 4 gives (4 + 1) * 1000 = 5000 ms.
        ManagerSleepInterval = (ListBox1.SelectedIndex + 1) * 1000
    End Sub

End Class
