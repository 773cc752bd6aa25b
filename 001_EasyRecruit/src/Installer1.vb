' Windows Installer custom actions for the Easy Recruit setup. Install records first-install
' values and the install choices under HKLM\Software\SYSERDK, then creates desktop and Start Menu
' shortcuts. Uninstall and Rollback read the AllUser value back to decide which shortcuts to
' remove. Applocation fills appPath, which the shortcut and file steps use, so it must run first.
' Each step swallows its own exceptions, so a failing step never aborts the setup.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports IWshRuntimeLibrary
Imports System.Security.AccessControl

<RunInstaller(True)> _
Public Class Installer1
    Inherits System.Configuration.Install.Installer

#Region " Component Designer generated code "

    'Required by the Component Designer
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region
    Dim blnAllUser As Boolean
    Dim startProgram As String = Nothing
    Dim appPath As String
    Dim deskTop As String
    
    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        Try
            ' The first-install values are written only when the key is absent. Neither Uninstall
            ' nor Rollback deletes this key, so a reinstall keeps the first install's date and
            ' flag.
            If Registry.LocalMachine.OpenSubKey("Software\SYSERDK") Is Nothing Then
                Dim a1 As String = StringSecurity(Format(Today, "MM/dd/yyyy"), SecurityMethod.EncryptString)
                Registry.LocalMachine.CreateSubKey("Software\SYSERDK").SetValue("INSTALLDATE", a1)
                a1 = StringSecurity("FALSE", SecurityMethod.EncryptString)
                Registry.LocalMachine.CreateSubKey("Software\SYSERDK").SetValue("INSTALLFLAG", a1)
                Registry.LocalMachine.CreateSubKey("Software\SYSERDK").SetValue("ShowMe", "T")
            End If
        Catch ex As Exception
        End Try

        ' A missing parameter returns Nothing, which VB's string comparison treats as equal to "".
        ' So only a non-empty ALLUSERS selects the all-users layout.
        If Context.Parameters.Item("ALLUSERS") = "" Then
            blnAllUser = False
        Else
            blnAllUser = True
        End If

        Try
            ' If the key could not be created above, OpenSubKey returns Nothing and this line
            ' throws. That skips the rest of the block, including the desktop shortcut.
            Registry.LocalMachine.OpenSubKey("Software\SYSERDK", True).SetValue("AllUser", blnAllUser)
            ' Applocation fills appPath, which must end with a separator because "Easy
            ' Recruit.exe" is appended without one.
            Applocation()
            Registry.LocalMachine.OpenSubKey("Software\SYSERDK", True).SetValue("AppPath", appPath)

            If blnAllUser Then
                deskTop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                ' The path is trimmed two levels and "All Users\Desktop" is added. For example,
                ' "C:\Documents and Settings\Owner\Desktop" becomes "C:\Documents and Settings\"
                ' and then "C:\Documents and Settings\All Users\Desktop".
                deskTop = deskTop.Substring(0, deskTop.LastIndexOf("\"))
                deskTop = deskTop.Substring(0, deskTop.LastIndexOf("\") + 1) + "All Users\Desktop"
            Else
                deskTop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
            ShortCut(deskTop + "\" + COMTITLE + ".lnk", appPath + "Easy Recruit.exe")
        Catch ex As Exception
        End Try
       
        Try
            If blnAllUser Then
                ' The all-users Programs folder, for example
                ' "C:\ProgramData\Microsoft\Windows\Start Menu\Programs".
                startProgram = Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms)

                System.IO.Directory.CreateDirectory(startProgram & "\" & COMTITLE)
            Else
                ' In the per-user branch the folder is created directly under the common Start
                ' Menu root, not under Programs. UnregisterAddin mirrors both choices when it
                ' removes them.
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu) & "\" & COMTITLE)
                startProgram = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu)
            End If

            ShortCut(startProgram + "\" + COMTITLE + "\" + COMTITLE + ".lnk", appPath + "Easy Recruit.exe")
            ShortCut(startProgram + "\" + COMTITLE + "\" + "Easy Recruit Personal Help.lnk", appPath + "ERHelp.chm")
        Catch ex As Exception
        End Try
        ' This runs after all the try blocks, so the credentials notice appears even when registry
        ' or shortcut steps failed.
        MessageBox.Show("Default user-name=admin and default password=admin." + vbCrLf + "In case you forget default username and password please refer Readme.txt file in the" + vbCrLf + "application program directory or in Help file.", COMTITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        Try
            Try
                ' Running instances are ended first so their files and the Data folder are not
                ' held open during deletion.
                Dim proX() As Process = Process.GetProcessesByName("Easy Recruit")
                For Each pr As Process In proX
                    pr.Kill()
                    pr.Dispose()
                Next
            Catch ex As Exception
            End Try

            Applocation()

            ' Shortcut removal depends only on the registry, not on appPath. The log and Data
            ' deletions below need the appPath that Applocation just set.
            UnregisterAddin()
            If System.IO.File.Exists(appPath + "Install.log") Then System.IO.File.Delete(appPath + "Install.log")
            Try
                ' appPath already ends with a separator, so this yields a doubled backslash, which
                ' Windows path APIs accept.
                If System.IO.Directory.Exists(appPath & "\Data") Then
                    DeleteFolder(appPath & "\Data")
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The WSH shell writes a .lnk file at destPath pointing to targetFile. Any COM or IO failure
    ''' is swallowed, so a missing shortcut is silent.
    ''' </summary>
    Private Sub ShortCut(ByVal destPath As String, ByVal targetFile As String, Optional ByVal iconPath As String = Nothing)

        Dim IWshShortcut As IWshRuntimeLibrary.IWshShortcut
        Dim WshShell As IWshRuntimeLibrary.WshShellClass
        Try
            WshShell = New IWshRuntimeLibrary.WshShellClass
            IWshShortcut = CType(WshShell.CreateShortcut(destPath), IWshRuntimeLibrary.IWshShortcut)

            With IWshShortcut
                .TargetPath = targetFile
                .Description = COMTITLE
                If iconPath IsNot Nothing Then .IconLocation = iconPath
                .Save()
            End With
        Catch ex As Exception
        Finally
            WshShell = Nothing
        End Try
    End Sub
    
    Sub Applocation()
        Try
            ' If Location throws, appPath keeps its previous value, which is Nothing on a fresh
            ' instance.
            appPath = System.Reflection.Assembly.GetExecutingAssembly().Location
            ' The path keeps its letter case: Mono's file calls tell "Net48" from "net48".
            ' The trailing separator is kept, for example "C:\Program Files\App\X.dll" becomes
            ' "C:\Program Files\App\", so file names are appended directly.
            appPath = appPath.Substring(0, appPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar) + 1)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UnregisterAddin()
        Dim ps As String
        Try
            ' SetValue stored the Boolean as the string "True" or "False". Late-bound comparison
            ' converts it back. If the key is missing, the NullReferenceException is caught and no
            ' shortcut is removed.
            If Registry.LocalMachine.OpenSubKey("Software\SYSERDK").GetValue("AllUser") = True Then
                deskTop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                deskTop = deskTop.Substring(0, deskTop.LastIndexOf("\"))
                deskTop = deskTop.Substring(0, deskTop.LastIndexOf("\") + 1) + "All Users\Desktop"
                ' The desktop path is rebuilt exactly as Install built it, so the same .lnk path
                ' is targeted.
                ShortcutDelete(deskTop + "\" + COMTITLE + ".lnk")
                startProgram = Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms)

                StartupProgramDelete(startProgram & "\" & COMTITLE)
            Else

                ShortcutDelete(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\" + COMTITLE + ".lnk")
                StartupProgramDelete(Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu) & "\" & COMTITLE)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub StartupProgramDelete(ByVal dirName As String)
        Try
            ' The whole Start Menu folder is deleted recursively, removing both shortcuts Install
            ' placed in it.
            If System.IO.Directory.Exists(dirName) Then System.IO.Directory.Delete(dirName, True)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ShortcutDelete(ByVal fileName As String)
        Try
            If System.IO.File.Exists(fileName) Then
                System.IO.File.Delete(fileName)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rollback only removes shortcuts. Unlike Uninstall, it does not stop processes or delete
    ''' Install.log or the Data folder.
    ''' </summary>
    Public Overrides Sub Rollback(ByVal savedState As System.Collections.IDictionary)
        Applocation()
        UnregisterAddin()
    End Sub

End Class
