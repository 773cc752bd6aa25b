Imports System.Reflection
Imports System.Windows.Forms

' Test helper: a fresh program folder with its own copy of the built database, and a "user" that
' answers the windows the program opens while its modal loops run.
Public Module ProgramFolder
    ' A new folder holding data\easyrecruit.gdb, copied from the build; MainModule works in it.
    Public Function Fresh() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "er" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Data"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "easyrecruit.gdb"), Path.Combine(dir, "Data", "easyrecruit.gdb"))
        ' As the build does: "data" is a link to "Data", and a link named with backslashes leads to the file.
        Process.Start("ln", "-s Data """ & dir & "/data""").WaitForExit()
        Process.Start("ln", "-s """ & dir & "/Data/easyrecruit.gdb"" """ & dir & "\data\easyrecruit.gdb""").WaitForExit()
        ApplicationPath = dir
        Return dir
    End Function

    ' Opens the program's connection on the folder's database, as Main does.
    Public Sub Connect()
        ConnectionString.Database = ApplicationPath & "\data\easyrecruit.gdb"
        ConnectionString.UserID = "sysdba"
        ConnectionString.Password = "masterkey"
        ConnectionString.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Embedded
        ConnectionString.Pooling = False
        MyCon = New DifferentDatabase(ConnectionString.ToString, "MYCON")
        xmldoc.Load(New StreamReader(GetType(DifferentDatabase).Assembly.GetManifestResourceStream("EasyRecruit.message.xml")))
    End Sub

    ' Starts the program as a user does (licence dialog: continue the trial; login admin/admin), lets
    ' work act in the main window, then closes it. A failure inside work, or no main window, fails here.
    Public Sub InMainWindow(ByVal hand As UserHand, ByVal work As Action(Of ERMain))
        hand.Answer(Of frmLicense)(Sub(f) f.cmdContinue.PerformClick())
        hand.Answer(Of ERLogin)(Sub(f)
                                    f.TextEdit1.Text = "admin"
                                    f.TextEdit2.Text = "admin"
                                    f.cmdOK.PerformClick()
                                End Sub)
        Dim failure As Exception = New Xunit.Sdk.XunitException("The main window did not open")
        hand.Answer(Of ERMain)(Sub(f)
                                   Try
                                       failure = Nothing
                                       work(f)
                                   Catch ex As Exception
                                       failure = ex
                                   Finally
                                       f.Close()
                                   End Try
                               End Sub)
        MainModule.Main()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub
End Module

' Test helper: the desktop's opener, xdg-open, stood in for by a script that notes each path or address it is handed.
Public Class DesktopOpener
    Implements IDisposable
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "xo" & Guid.NewGuid.ToString("N"))
    Private ReadOnly oldPath As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & dir & "/opened""" & vbLf)
        Process.Start("chmod", "+x """ & dir & "/xdg-open""").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & ":" & oldPath)
    End Sub

    ' What the opener was handed, once count entries have come (or 5 s have passed).
    Public Function Opened(ByVal count As Integer) As String()
        Dim log As String = Path.Combine(dir, "opened")
        For i As Integer = 1 To 50
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", oldPath)
    End Sub
End Class

Public Class UserHand
    Implements IDisposable
    Private ReadOnly ticker As New Timer With {.Interval = 200}
    Private ReadOnly answers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly handled As New HashSet(Of Form)
    ' The text of each message box the program showed, in order.
    Public ReadOnly Messages As New List(Of String)
    ' What the user presses in a message box.
    Public MessageAnswer As DialogResult = DialogResult.OK

    Public Sub New()
        AddHandler ticker.Tick, AddressOf Look
        ticker.Start()
    End Sub

    ' The next window of type T that opens gets this answer, once.
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Answer(GetType(T), Sub(f) act(DirectCast(f, T)))
    End Sub

    ' The next window of this type that opens gets this answer, once.
    Public Sub Answer(ByVal type As Type, ByVal act As Action(Of Form))
        answers.Add(New KeyValuePair(Of Type, Action(Of Form))(type, act))
    End Sub

    Private Sub Look(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A wait dialog is no window to answer: the program closes it itself.
            If Not f.Visible OrElse handled.Contains(f) OrElse TypeOf f Is DevExpress.Utils.WaitDialogForm Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                handled.Add(f)
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = MessageAnswer
                Continue For
            End If
            For Each a In answers.ToList()
                If a.Key.IsInstanceOfType(f) Then
                    handled.Add(f)
                    answers.Remove(a)
                    Dim form As Form = f
                    form.BeginInvoke(Sub() a.Value.Invoke(form))
                    Exit For
                End If
            Next
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class

' WinForms under Mono keeps to one thread: every test runs its body on this one.
Public Module UiThread
    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly worker As Threading.Thread = StartWorker()

    Private Function StartWorker() As Threading.Thread
        Dim t As New Threading.Thread(Sub()
                                          For Each act As Action In work.GetConsumingEnumerable()
                                              act()
                                          Next
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub
End Module
