' Each test drives the real form Main: Show runs Main_Load, and a raised MouseUp clicks the switch.
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Registry key under HKEY_CLASSES_ROOT whose default value tells whether the switch is on; the
    ''' tests set it, read it, and Clean deletes its whole tree.
    ''' </summary>
    Const CLSID As String = "CLSID\{E31004D1-A431-41B8-826F-E902F9D95C81}"
    ReadOnly SD As String = Environment.GetFolderPath(Environment.SpecialFolder.System) + "\"
    ''' <summary>
    ''' Folder where the form writes dse, dsd, ds.bat and ds.vbs, as the first test asserts.
    ''' </summary>
    ReadOnly PD As String = SD + "WDSA\"
    ''' <summary>
    ''' Captured when the test class is built, so Dispose can put the current directory back after
    ''' each test.
    ''' </summary>
    ReadOnly Folder As String = Environment.CurrentDirectory
    ReadOnly Form As New WDSA.Main()

    Sub New()
        ' Clears leftovers from earlier runs, so each test starts with no installed files and no
        ' CLSID key.
        Clean()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Environment.CurrentDirectory = Folder
        ' Clears the temporary windir, so later tests don't pick the 64-bit DLL.
        Environment.SetEnvironmentVariable("windir", Nothing)
        Clean()
    End Sub

    Sub Clean()
        IO.File.Delete(SD + "DreamScene.dll")
        IO.File.Delete(SD + "en-US\DreamScene.dll.mui")
        If IO.Directory.Exists(PD) Then IO.Directory.Delete(PD, True)
        ' Dropped first, so the delete below acts on the key as the REGEDIT stub process left it,
        ' not on this process's stale handle.
        ForgetOpenedKeys()
        Registry.ClassesRoot.DeleteSubKeyTree(CLSID, False)
    End Sub

    ' Mono's registry keeps each key that this process has opened (Registry.GetValue never closes
    ' one) and doesn't see another process change it; a new process, like a restart, starts empty.
    Shared Sub ForgetOpenedKeys()
        ' Empties Mono's private static table of opened key handles through reflection.
        CType(Type.GetType("Microsoft.Win32.KeyHandler").GetField("dir_to_handler", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), Collections.Hashtable).Clear()
    End Sub

    Shared Sub SetDefault(ByVal Value As String)
        Using Key As RegistryKey = Registry.ClassesRoot.CreateSubKey(CLSID)
            Key.SetValue("", Value)
        End Using
    End Sub

    Shared Function GetDefault() As Object
        ' Without this, a key read earlier in this process would hide what the REGEDIT stub wrote.
        ForgetOpenedKeys()
        Using Key As RegistryKey = Registry.ClassesRoot.OpenSubKey(CLSID)
            ' Nothing covers both a missing key and a missing default value, so Assert.Null
            ' accepts either.
            Return If(Key Is Nothing, Nothing, Key.GetValue(""))
        End Using
    End Function

    Shared Sub Click(ByVal Form As WDSA.Main)
        ' Calls the protected OnMouseUp on pbSwitch with a left click at (5, 5), raising MouseUp
        ' with no real mouse.
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.pbSwitch, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    Shared Function ShowsOn(ByVal Form As WDSA.Main) As Boolean
        ' Images are compared by their top-left pixel against the iOn resource.
        Return CType(Form.pbSwitch.Image, Drawing.Bitmap).GetPixel(0, 0) = WDSA.My.Resources.iOn.GetPixel(0, 0)
    End Function

    <Fact>
    Sub StartInstallsTheFilesAndShowsOff()
        Form.Show()
        Assert.Equal(WDSA.My.Resources.DLL32, IO.File.ReadAllBytes(SD + "DreamScene.dll"))
        Assert.Equal(WDSA.My.Resources.MUI, IO.File.ReadAllBytes(SD + "en-US\DreamScene.dll.mui"))
        Assert.Equal(WDSA.My.Resources.Enable, IO.File.ReadAllText(PD + "dse"))
        Assert.Equal(WDSA.My.Resources.Disable, IO.File.ReadAllText(PD + "dsd"))
        Assert.Equal(WDSA.My.Resources.BAT, IO.File.ReadAllText(PD + "ds.bat"))
        Assert.Equal(WDSA.My.Resources.VBS, IO.File.ReadAllText(PD + "ds.vbs"))
        Assert.False(ShowsOn(Form))
    End Sub

    <Fact>
    Sub ClickWhileOffImportsEnableAndShowsOn()
        Form.Show()
        Click(Form)
        Assert.Equal("Windows DreamScene", GetDefault())
        Assert.True(ShowsOn(Form))
    End Sub

    <Fact>
    Sub ClickWhileOnImportsDisableAndShowsOff()
        SetDefault("Windows DreamScene")
        Form.Show()
        Assert.True(ShowsOn(Form))
        Click(Form)
        Assert.Null(GetDefault())
        Assert.False(ShowsOn(Form))
    End Sub

    <Fact>
    Sub LoadPicksTheDllByWindirKeepsAnExistingOneAndNeedsTheExactValue()
        ' Creates windir\sysWOW64 in the temp folder and points windir at its parent, so Load
        ' installs DLL64.
        Dim Windir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "windir", "sysWOW64")).Parent.FullName
        Environment.SetEnvironmentVariable("windir", Windir)
        ' Lower-case text: the form must not show on unless the value matches exactly.
        SetDefault("windows dreamscene")
        Form.Show()
        Assert.Equal(WDSA.My.Resources.DLL64, IO.File.ReadAllBytes(SD + "DreamScene.dll"))
        Assert.False(ShowsOn(Form))
        IO.Directory.Delete(Windir, True)
        Environment.SetEnvironmentVariable("windir", Nothing)
        Using Again As New WDSA.Main()
            ' With windir gone this form would pick DLL32, so DLL64 still being there proves the
            ' existing file is kept.
            Again.Show()
        End Using
        Assert.Equal(WDSA.My.Resources.DLL64, IO.File.ReadAllBytes(SD + "DreamScene.dll"))
    End Sub
End Class
