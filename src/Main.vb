''' <summary>
''' Turns a system feature on or off from a single picture-box toggle by importing registry files.
''' On load it adds DreamScene.dll and its MUI file to the system folder if they are absent,
''' rewrites the helper files in the WDSA subfolder, and reads a registry key to set Switch and the
''' image. Each click flips both and runs REGEDIT on the file for the new state.
''' </summary>
Public Class Main
    Dim SD As String = Environment.GetFolderPath(System.Environment.SpecialFolder.System) + "\"
    Dim PD As String = Environment.GetFolderPath(System.Environment.SpecialFolder.System) + "\WDSA\"
    Dim Switch As Boolean = False

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim OS As Integer
        ' A sysWOW64 folder under windir marks 64-bit Windows, so OS selects the DLL64 resource
        ' rather than DLL32.
        If My.Computer.FileSystem.DirectoryExists(System.Environment.GetEnvironmentVariable("windir") + "\sysWOW64\") = True Then OS = 64 Else OS = 32
        If My.Computer.FileSystem.FileExists(SD + "DreamScene.dll") = False Then My.Computer.FileSystem.WriteAllBytes(SD + "DreamScene.dll", My.Resources.Resources.ResourceManager.GetObject("DLL" & OS), False)
        If My.Computer.FileSystem.FileExists(SD + "en-US\DreamScene.dll.mui") = False Then My.Computer.FileSystem.WriteAllBytes(SD + "en-US\DreamScene.dll.mui", My.Resources.Resources.MUI, False)
        My.Computer.FileSystem.CreateDirectory(PD)
        ' The Shell commands in pbSwitch_Click name dse, dsd and ds.bat without a path, so they
        ' resolve against this directory.
        Environment.CurrentDirectory = PD
        My.Computer.FileSystem.WriteAllText(PD + "dse", My.Resources.Resources.Enable, False, System.Text.Encoding.ASCII)
        My.Computer.FileSystem.WriteAllText(PD + "dsd", My.Resources.Resources.Disable, False, System.Text.Encoding.ASCII)
        My.Computer.FileSystem.WriteAllText(PD + "ds.bat", My.Resources.Resources.BAT, False, System.Text.Encoding.ASCII)
        My.Computer.FileSystem.WriteAllText(PD + "ds.vbs", My.Resources.Resources.VBS, False, System.Text.Encoding.ASCII)
        My.Resources.Resources.Black.Save(PD + "img.jpg")
        ' Switch becomes True only on an exact match; a missing key returns the empty default,
        ' which leaves the toggle off.
        If My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\CLSID\{E31004D1-A431-41B8-826F-E902F9D95C81}", "", "") = "Windows DreamScene" Then
            pbSwitch.Image = My.Resources.iOn
            Switch = True
        End If
    End Sub

    Private Sub pbSwitch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSwitch.MouseUp
        If Switch = True Then
            pbSwitch.Image = My.Resources.iOff
            Switch = False
            Shell("REGEDIT /S dsd", AppWinStyle.Hide, True)
        Else
            pbSwitch.Image = My.Resources.iOn
            Switch = True
            ' Enabling also runs ds.bat after the import, and the handler waits for the command to
            ' finish.
            Shell("CMD /C REGEDIT /S dse & ds.bat", AppWinStyle.Hide, True)
        End If
    End Sub

    Private Sub lllDev_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lllDev.LinkClicked
        Process.Start("http://www.lantevan.com/")
    End Sub
End Class
