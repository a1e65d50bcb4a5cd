' Stands in for Windows Script Host's shell object, which this machine does not have: there is no
' COM here, and CreateObject("WScript.Shell") makes this class by its ProgId. It holds only the
' members that the program calls.

<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell
    ''' <summary>
    ''' Shows Text in a small window titled Title that closes itself after SecondsToWait seconds.
    ''' Returns -1 when it timed out and 1 when OK was clicked. Only the OK button (Type 0) is shown.
    ''' </summary>
    Public Function Popup(ByVal Text As String, ByVal SecondsToWait As Integer, ByVal Title As String, ByVal Type As Integer) As Integer
        Using Window As New Form(), Message As New Label(), OK As New Button(), Wait As New Timer()
            Window.Text = Title
            Window.FormBorderStyle = FormBorderStyle.FixedDialog
            Window.StartPosition = FormStartPosition.CenterScreen
            Window.ClientSize = New Size(320, 80)
            Message.Text = Text
            Message.Location = New Point(12, 12)
            Message.AutoSize = True
            OK.Text = "OK"
            OK.Location = New Point(232, 46)
            OK.DialogResult = DialogResult.OK
            Window.AcceptButton = OK
            Window.Controls.AddRange(New Control() {Message, OK})
            Wait.Interval = SecondsToWait * 1000
            AddHandler Wait.Tick, Sub() Window.DialogResult = DialogResult.Abort
            Wait.Start()
            If Window.ShowDialog() = DialogResult.OK Then Return 1
            Return -1
        End Using
    End Function

    Public Function CreateShortcut(ByVal PathLink As String) As WScriptShortcut
        Return New WScriptShortcut(PathLink.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
    End Function
End Class

''' <summary>
''' A shortcut that Save writes as plain text: its target and working folder, one line each.
''' </summary>
Public Class WScriptShortcut
    Public TargetPath, WorkingDirectory As String
    Private ReadOnly FullName As String

    Public Sub New(ByVal FullName As String)
        Me.FullName = FullName
    End Sub

    Public Sub Save()
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(FullName))
        System.IO.File.WriteAllLines(FullName, New String() {"TargetPath=" & TargetPath, "WorkingDirectory=" & WorkingDirectory})
    End Sub
End Class
