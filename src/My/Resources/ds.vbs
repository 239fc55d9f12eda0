Set Shell = CreateObject("WScript.Shell")
Image = CreateObject("Scripting.FileSystemObject").GetParentFolderName(WScript.ScriptFullName) & "\img.jpg"
Shell.RegWrite "HKCU\Control Panel\Desktop\Wallpaper", Image
Shell.Run "RUNDLL32.EXE user32.dll,UpdatePerUserSystemParameters", 0, True
Shell.Run "TASKKILL /F /IM explorer.exe", 0, True
Shell.Run "explorer.exe"
