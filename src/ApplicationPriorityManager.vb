''' <summary>
''' The main window. Its Shared members hold the saved rules and options: the rule list and the
''' options screen copy them in as they load, write them back and then call Savexml.
''' </summary>
Public Class ApplicationPriorityManager
    ''' <summary>
    ''' Rule slots 1 to 10, index 0 unused, with the same meaning as in ApplicationPriorityManagerSetting.
    ''' </summary>
    Public Shared SelectProcessFlag(10) As Integer
    Public Shared SelectProcessName(10) As String
    Public Shared SelectProcessEasyDisp(10) As Integer
    Public Shared SelectProcessManagerComplete(10) As Integer
    Public Shared SelectLogicName(10) As String
    Public Shared SelectLogicStatus(10) As Integer
    Public Shared SelectLogicTrue(10) As Integer
    Public Shared SelectLogicFalse(10) As Integer
    Public Shared validCount As Integer ' 有効なルールの数
    Public Shared DesktopShortCutFlag, ManagerGo, StartUpShortCutFlag As Integer
    ''' <summary>
    ''' Milliseconds from 1000 to 9000. The options screen selects list index
    ''' ManagerSleepInterval / 1000 - 1 as it loads.
    ''' </summary>
    Public Shared ManagerSleepInterval As Double = 1000
    Public Shared ExeFileName, ExeFilePath As String

    Private Sub ApplicationPriorityManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExeFileName = Application.ExecutablePath
        ExeFilePath = Application.StartupPath
        Loadxml()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SettingForm As New ApplicationPriorityManagerSetting()
        SettingForm.ShowDialog(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim OptionForm As New ApplicationPriorityManagerOption()
        OptionForm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The settings file lies beside the program.
    ''' </summary>
    Private Shared Function XmlFileName() As String
        Return System.IO.Path.Combine(ExeFilePath, "ApplicationPriorityManager.xml")
    End Function

    ''' <summary>
    ''' Writes the ten rule slots, one Rule element each, and the options as attributes of the root.
    ''' </summary>
    Public Shared Sub Savexml()
        Dim Doc As New XmlDocument()
        Dim Root As XmlElement = Doc.AppendChild(Doc.CreateElement("ApplicationPriorityManager"))
        Root.SetAttribute("DesktopShortCutFlag", DesktopShortCutFlag)
        Root.SetAttribute("ManagerGo", ManagerGo)
        Root.SetAttribute("StartUpShortCutFlag", StartUpShortCutFlag)
        Root.SetAttribute("ManagerSleepInterval", ManagerSleepInterval)
        For I As Integer = 1 To 10
            Dim Rule As XmlElement = Root.AppendChild(Doc.CreateElement("Rule"))
            Rule.SetAttribute("SelectProcessFlag", SelectProcessFlag(I))
            Rule.SetAttribute("SelectProcessName", SelectProcessName(I))
            Rule.SetAttribute("SelectProcessEasyDisp", SelectProcessEasyDisp(I))
            Rule.SetAttribute("SelectProcessManagerComplete", SelectProcessManagerComplete(I))
            Rule.SetAttribute("SelectLogicName", SelectLogicName(I))
            Rule.SetAttribute("SelectLogicStatus", SelectLogicStatus(I))
            Rule.SetAttribute("SelectLogicTrue", SelectLogicTrue(I))
            Rule.SetAttribute("SelectLogicFalse", SelectLogicFalse(I))
        Next I
        Doc.Save(XmlFileName())
    End Sub

    ''' <summary>
    ''' Reads back what Savexml wrote. Without a settings file everything keeps its initial value.
    ''' </summary>
    Public Shared Sub Loadxml()
        If Not System.IO.File.Exists(XmlFileName()) Then Exit Sub
        Dim Doc As New XmlDocument()
        Doc.Load(XmlFileName())
        Dim Root As XmlElement = Doc.DocumentElement
        DesktopShortCutFlag = Root.GetAttribute("DesktopShortCutFlag")
        ManagerGo = Root.GetAttribute("ManagerGo")
        StartUpShortCutFlag = Root.GetAttribute("StartUpShortCutFlag")
        ManagerSleepInterval = Root.GetAttribute("ManagerSleepInterval")
        validCount = 0
        For I As Integer = 1 To 10
            Dim Rule As XmlElement = Root.ChildNodes(I - 1)
            SelectProcessFlag(I) = Rule.GetAttribute("SelectProcessFlag")
            SelectProcessName(I) = Rule.GetAttribute("SelectProcessName")
            SelectProcessEasyDisp(I) = Rule.GetAttribute("SelectProcessEasyDisp")
            SelectProcessManagerComplete(I) = Rule.GetAttribute("SelectProcessManagerComplete")
            SelectLogicName(I) = Rule.GetAttribute("SelectLogicName")
            SelectLogicStatus(I) = Rule.GetAttribute("SelectLogicStatus")
            SelectLogicTrue(I) = Rule.GetAttribute("SelectLogicTrue")
            SelectLogicFalse(I) = Rule.GetAttribute("SelectLogicFalse")
            If SelectProcessFlag(I) = 1 Then validCount += 1
        Next I
    End Sub
End Class
