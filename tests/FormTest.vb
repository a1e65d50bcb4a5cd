<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The forms keep their state in Shared members, so each test starts from empty rules and options,
''' with the settings file in a folder of its own.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Protected ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Protected Sub New()
        IO.Directory.CreateDirectory(Folder)
        ApplicationPriorityManager.ExeFilePath = Folder
        ApplicationPriorityManager.ExeFileName = IO.Path.Combine(Folder, "ApplicationPriorityManager.exe")
        ClearSavedValues()
    End Sub

    Protected Shared Sub ClearSavedValues()
        For Each Slots As Array In New Array() {ApplicationPriorityManager.SelectProcessFlag, ApplicationPriorityManager.SelectProcessName,
                ApplicationPriorityManager.SelectProcessEasyDisp, ApplicationPriorityManager.SelectProcessManagerComplete,
                ApplicationPriorityManager.SelectLogicName, ApplicationPriorityManager.SelectLogicStatus,
                ApplicationPriorityManager.SelectLogicTrue, ApplicationPriorityManager.SelectLogicFalse}
            Array.Clear(Slots, 0, Slots.Length)
        Next
        ApplicationPriorityManager.validCount = 0
        ApplicationPriorityManager.DesktopShortCutFlag = 0
        ApplicationPriorityManager.ManagerGo = 0
        ApplicationPriorityManager.StartUpShortCutFlag = 0
        ApplicationPriorityManager.ManagerSleepInterval = 1000
    End Sub

    ''' <summary>Puts an enabled rule that ends monitoring into saved slot I.</summary>
    Protected Shared Sub SaveRule(I As Integer, Name As String, EasyDisp As Integer)
        ApplicationPriorityManager.SelectProcessFlag(I) = 1
        ApplicationPriorityManager.SelectProcessName(I) = Name
        ApplicationPriorityManager.SelectProcessEasyDisp(I) = EasyDisp
        ApplicationPriorityManager.SelectProcessManagerComplete(I) = 1
    End Sub

    Protected Shared Function Row(Setting As ApplicationPriorityManagerSetting, I As Integer) As String()
        Return Setting.ListView1.Items(I).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(S) S.Text).ToArray()
    End Function

    ''' <summary>Clicks a check box as the mouse does: it toggles and raises Click.</summary>
    Protected Shared Sub ClickCheckBox(Box As CheckBox)
        GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Box, {EventArgs.Empty})
    End Sub

    ''' <summary>Hands the next modal dialog of type T to Fill once it is open.</summary>
    Protected Shared Sub OnDialog(Of T As Form)(Fill As Action(Of T))
        Dim Poll As New Timer() With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  Dim Dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                  If Dialog Is Nothing Then Exit Sub
                                  Poll.Dispose()
                                  Fill(Dialog)
                              End Sub
        Poll.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
