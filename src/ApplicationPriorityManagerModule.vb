''' <summary>
''' The image names that a rule may not name, index 0 unused: this program's own and Windows' own
''' processes. ApplicationPriorityManagerEdit checks both image names of a rule against them.
''' </summary>
Public Module ApplicationPriorityManagerModule
    Public ExcludeProcessName() As String = {"", "ApplicationPriorityManager.exe", "System", "smss.exe", "csrss.exe", _
                                             "wininit.exe", "winlogon.exe", "services.exe", "lsass.exe", "svchost.exe"}
    Public ExcludeProcessNameCount As Integer = ExcludeProcessName.Length - 1
End Module
