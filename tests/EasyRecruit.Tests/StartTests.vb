Imports System.Configuration.Install

' The installer has run once before these tests, as it does before a user's first start.
Public Class Installed
    Public Sub New()
        UiThread.Run(Sub()
                         Using hand As New UserHand
                             Dim setup As New Installer1
                             setup.Context = New InstallContext()
                             setup.Install(New Hashtable)
                         End Using
                     End Sub)
    End Sub
End Class

<CollectionDefinition("start")>
Public Class StartCollection
    Implements ICollectionFixture(Of Installed)
End Class

' MainModule.Main, as a user meets it: licence dialog, login, main window.
<Collection("start")>
Public Class StartTests
    Private licenceText As String
    Private mainShown As Boolean

    ' Runs Main; the licence dialog's text is kept, Continue is pressed, and the login gets these keys.
    Private Function Start(ByVal user As String, ByVal pwd As String, Optional ByVal remember As Boolean = False) As UserHand
        Dim hand As New UserHand
        hand.Answer(Of frmLicense)(Sub(f)
                                       licenceText = f.lblexpired.Text
                                       f.cmdContinue.PerformClick()
                                   End Sub)
        hand.Answer(Of ERLogin)(Sub(f)
                                    f.TextEdit1.Text = user
                                    f.TextEdit2.Text = pwd
                                    f.chkRemPass.Checked = remember
                                    f.cmdOK.PerformClick()
                                    If f.DialogResult = DialogResult.None Then f.Close()
                                End Sub)
        hand.Answer(Of ERMain)(Sub(f)
                                   mainShown = True
                                   f.Close()
                               End Sub)
        MainModule.Main()
        hand.Dispose()
        Return hand
    End Function

    <Fact>
    Public Sub TrialStartLogsInToTheMainWindowAndRemembersTheUser()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            Start("admin", "admin", remember:=True)
            Assert.StartsWith("This trial period will expire in ", licenceText)
            Assert.True(mainShown)

            ' Remember me: the next start skips the login.
            mainShown = False
            Dim hand As UserHand = Start("nobody", "wrong")
            Assert.True(mainShown)
            Assert.Empty(hand.Messages)
                     End Sub)
    End Sub

    ' A second start while the program runs (both as "mono Easy Recruit.exe" in one folder) ends at once,
    ' quietly, and the first copy stays up.
    <Fact>
    Public Sub ASecondStartEndsQuietlyWhileTheFirstRuns()
        UiThread.Run(Sub()
            Dim dir As String = ProgramFolder.Fresh()
            For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(n) n.EndsWith(".dll") OrElse n.Contains("Easy Recruit.exe"))
                File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
            Next
            Dim program As New ProcessStartInfo("mono", """Easy Recruit.exe""") With {.WorkingDirectory = dir, .UseShellExecute = False}
            Dim first As Process = Process.Start(program), second As Process = Nothing
            Try
                Threading.Thread.Sleep(3000)
                second = Process.Start(program)
                Assert.True(second.WaitForExit(30000), "The second start is still running")
                Assert.Equal(0, second.ExitCode)
                Assert.False(first.HasExited)
            Finally
                For Each p As Process In {first, second}
                    If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
                Next
            End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            Dim hand As UserHand = Start("admin", "secret")
            Assert.Equal({Message("A92")}, hand.Messages)
            Assert.False(mainShown)
                     End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartSetsTheDefaults()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            Start("admin", "secret")
            Assert.Equal(MyCon.ExecuteScalar("select count(*) from miscmstdefault"), MyCon.ExecuteScalar("select count(*) from miscmst"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from currentskin where active_flag=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from currencymaster where active_flag=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from datemaster where active_flag=1"))
            Assert.Equal(MyCon.ExecuteScalar("select skinnm from currentskin where id=1"), CurrentSkin)
            Assert.False(String.IsNullOrEmpty(DateFormat))
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheLicenceTermsHelpAndBuyOnlineAreHandedToTheDesktop()
        UiThread.Run(Sub()
            Dim dir As String = ProgramFolder.Fresh()
            ' The licence terms as the build ships them, in the folder of the program that runs (here the test runner).
            Dim terms As String = Path.Combine(Application.StartupPath, "license.txt")
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "license.txt"), terms, True)
            Using opener As New DesktopOpener, hand As New UserHand
                ' The licence dialog's "I have read and agree to the license terms." link, double-clicked.
                hand.Answer(Of frmLicense)(Sub(f)
                                               Dim link As Control = f.HyperLinkEdit1.Controls(0)
                                               link.GetType.GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {EventArgs.Empty})
                                               f.cmdContinue.PerformClick()
                                           End Sub)
                ProgramFolder.InMainWindow(hand, Sub(main)
                                                     main.miHelp.PerformClick()
                                                     ' F1 once that opener has ended (the help looks through every process).
                                                     opener.Opened(2)
                                                     Threading.Thread.Sleep(500)
                                                     main.GetType.GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {New KeyEventArgs(Keys.F1)})
                                                     main.miBuyOnline.PerformClick()
                                                 End Sub)
                File.Delete(terms)
                Assert.Equal({terms, dir & "/ERHelp.chm", dir & "/ERHelp.chm", "http://www.shop.example/"}.OrderBy(Function(x) x), opener.Opened(4).OrderBy(Function(x) x))
                Assert.Empty(hand.Messages)
            End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub OverTheCandidateLimitTheLicenceDialogSaysSo()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            For i As Integer = 1 To CandLimit
                MyCon.ExecuteNonQuery("insert into candidate (cntcode, fname, dflag) values (" & i & ", 'C" & i & "', 1)")
            Next
            Start("admin", "secret")
            Assert.Equal(Message("A161"), licenceText)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AStoredKeyThatDoesNotMatchOverTheClientLimitIsReportedCorrupt()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            MyCon.ExecuteNonQuery("update usermaster set registrationkey='0123456789abcdef', email='someone@easyrecruit.test'")
            For i As Integer = 1 To CompLimit
                MyCon.ExecuteNonQuery("insert into client (clcode, clname, dflag) values (" & i & ", 'Client " & i & "', 1)")
            Next
            Dim hand As UserHand = Start("admin", "secret")
            Assert.Contains("Licensing Information correpted", hand.Messages)
                     End Sub)
    End Sub
End Class
