Imports System.io
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports EasyRecruit.Common.CliMain
Imports Microsoft.Win32
Imports System.Collections
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Xml
Imports System.Reflection
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars

''' <summary>
''' Starts and serves a desktop recruiting application on an embedded Firebird database. Main sets
''' the data paths and loads the embedded message table. It opens the shared connection MyCon and
''' seeds default settings on first run. It then reads the skin, currency and date settings and
''' picks a license state by comparing a stored registration key with one derived from the e-mail
''' address and hardware identifiers. After that it shows the splash, license, login and main forms
''' in turn. The module's public fields are state shared with the rest of the program, and most
''' helpers (Message, PopulateCombo, FillRtf, IntializeSecurity) read values that Main fills, so
''' Main has to run first. The other helpers encrypt the strings stored for passwords and trial
''' data, style DevExpress grids and editors, truncate text to MaxLength, place pop-ups, and handle
''' temporary and embedded files.
''' </summary>
Module MainModule
    ''' <summary>
    ''' Main counts active (dflag=1) candidates and clients against these limits. Reaching either
    ''' limit sets blnOverLimit, which selects license state 1 or 4 instead of 3.
    ''' </summary>
    Public Const CandLimit As Short = 100
    Public Const CompLimit As Short = 10
    ''' <summary>
    ''' Length of the trial in days, used by IsTrialPeriodExpired. That method stores the days still
    ''' remaining in leftDays.
    ''' </summary>
    Public Const LicenseDays As Short = 30
    Public leftDays As Short
    Public strRegTo As String
    Public strRegkey As String
    ''' <summary>
    ''' License state set by Main and passed to frmLicense. 1 means no key and over a limit, 2 means
    ''' the stored key matches, 3 means no valid key but under both limits, and 4 means a
    ''' non-matching key and over a limit. Only state 2 skips the license dialog.
    ''' </summary>
    Private state As Short
    Public selection As Short
    ''' <summary>
    ''' Filled in Main with the path of the embedded database file and its settings. MyCon is built
    ''' from its string form.
    ''' </summary>
    Public ConnectionString As New FbConnectionStringBuilder()
    Public ComTitle As [String] = "Easy Recruit Personal 1.0.1"
    ''' <summary>
    ''' These are initialised from the integer 0, so each one starts as the string "0".
    ''' </summary>
    Public QueryString As String = 0
    Public QueryString1 As String = 0
    Public QueryString2 As String = 0
    Public QueryString3 As String = 0
    Public ChangeInContacts As Boolean = False
    Public ChangeInCandidate As Boolean = False
    Public ChangeInClient As Boolean = False
    Public ChangeInVacancy As Boolean = False
    Public ChangeInSchedule As Boolean = False
    Public ChangeInResume As Boolean = False
    Public Popupkey1 As Integer = 32
    Public Popupkey2 As Integer = 112
    Public MinimumPasswordLength As Integer = 5
    Public AllowSuperAdmin As [Boolean] = False
    Public FilterRowColor As New AppearanceDefault(Color.Black, Color.FromArgb(204, 247, 221), Color.Empty, Color.White, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
    Public FollowUpColor As New AppearanceDefault(Color.Black, Color.White, Color.Empty, Color.White, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
    Public WorkDoneColor As New AppearanceDefault(Color.Black, Color.Gainsboro, Color.Empty, Color.White, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
    ''' <summary>
    ''' Connection wrapper created once in Main. Every database helper in the module goes through
    ''' it, so none of them works before Main has built it.
    ''' </summary>
    Public MyCon As DifferentDatabase
    Public Mainfrm As ERMain
    Public ResumePath As String
    ''' <summary>
    ''' GetID fills this field, strMBId and strProcMBID. strProcMBID joins the processor and board
    ''' identifiers as "processor@board" and feeds GenerateKey.
    ''' </summary>
    Public strProcessorID As String
    ''' <summary>
    ''' When a remembered user exists, Main fills these fields from the usermaster row with
    ''' active_flag=1. The password is decrypted through StringSecurity first.
    ''' </summary>
    Public strUser As String = ""
    Public strPwd As String = ""
    Public CurrentSkin As String
    Public strMBId As String
    Public strProcMBID As String
    ''' <summary>
    ''' E-mail read from usermaster in Main. It is one of the two inputs to GenerateKey and is also
    ''' copied to strRegTo.
    ''' </summary>
    Private strEmailID As String
    Public mail As String = "a"
    Public LastTitleBarName As String
    Public CurrencySymbol As String
    Public CurrencyName As String
    Public DateFormat As String
    Public newappointment As Boolean
    ''' <summary>
    ''' Holds the message table loaded from the embedded message.xml. Message looks up texts by tag
    ''' name here, so lookups only work after Main has loaded it.
    ''' </summary>
    Public xmldoc As New Xml.XmlDocument()
    Public DatabaseSettingFlag As Boolean = False
    ''' <summary>
    ''' True only when the stored registration key equals the key GenerateKey derives for this
    ''' machine. Main then hides the buy and activation menu items.
    ''' </summary>
    Public blnRegister As Boolean = False
    Public blnCancel As Boolean = False
    Public ApplicationPath As String = ""
    Private blnOverLimit As Boolean = False
    Public clcancont As Boolean = False
    Public EduExpHashTable As New System.Collections.Hashtable
    ''' <summary>
    ''' Members take the values 0 to 7 in order. State_Master is then fixed at 9, so 8 is skipped
    ''' and the later members continue from 10: Country_Master is 10 and Services_Master is 16.
    ''' </summary>
    Public Enum sCategory
        Degree_Master
        Major_Subject_Discipline_Master
        Funcational_and_Expertise_Area_Master
        Institute_Master
        Abilities_Master
        Skills_Master
        Industry_Type_Master
        Area_Master
        State_Master = 9
        Country_Master
        Source_of_CV_Master
        Position_Level_Master
        Client_Status_Master
        Candidate_Status_Master
        Position_Status_Master
        Services_Master
    End Enum
    ''' <summary>
    ''' Pairs a display text with a Long key for combo box items. PopulateCombo fills editors with
    ''' it, the editor shows ToString, and GetData gives back the key of the selected item.
    ''' </summary>
    Public Class DataItem
        Private ItemData As Long
        Private Name As String
        Private Name1 As String
        ''' <summary>
        ''' Only the name and the value are stored here. The optional third argument is accepted but
        ''' not assigned.
        ''' </summary>
        Public Sub New(ByVal NameArgument As String, ByVal Value As Long, Optional ByVal Name1Argument As String = Nothing)
            Me.Name = NameArgument
            Me.ItemData = Value
        End Sub
        ''' <summary>
        ''' Combo editors display an item through ToString, so the shown text is the name passed to
        ''' the constructor.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Me.Name
        End Function

        Public Function GetData() As Long
            Return Me.ItemData
        End Function
        Public Function GetDesc() As String
            Return Me.Name1
        End Function
    End Class


    ''' <summary>
    ''' Runs start-up in a fixed order: paths and messages, skins, the single-instance check, the
    ''' connection and settings, license evaluation, splash and license dialogs, then login or
    ''' auto-login and the main form. Each End statement terminates the whole process. Main returns
    ''' only after the main form closes or the login is cancelled.
    ''' </summary>
    Sub Main()
        ' A value set before Main runs is kept. Otherwise the executable's folder is used, and
        ' every data path below is built from it.
        If ApplicationPath.Trim = "" Then
            ApplicationPath = Application.StartupPath
        End If

        ' The message table comes from a resource compiled into the assembly, not from a file on
        ' disk. It must be loaded before any call to Message.
        xmldoc.Load(New StreamReader([Assembly].GetExecutingAssembly.GetManifestResourceStream(GetType(MainModule), "message.xml")))

        ' Creating the resume folder up front means later code that saves resumes under ResumePath
        ' finds it in place.
        ResumePath = ApplicationPath & "\Data\Resumes\"
        Dim dirinfo As DirectoryInfo
        dirinfo = New DirectoryInfo(ResumePath)
        If Not dirinfo.Exists Then
            dirinfo.Create()
        End If

        ' Form skins and the bonus skins are registered before any form is built, so that
        ' SetSkinStyle can resolve the skin name read from the database.
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.UserSkins.BonusSkins.Register()

        Try
            ' A second running copy ends this one at once. ERRunning catches its own errors and
            ' then returns False, so in that case start-up carries on.
            If ERRunning() = True Then
                End
            End If
        Catch ex As Exception

        End Try

        ' Points the embedded server at the database file under the application's data folder.
        ConnectionString.Database = ApplicationPath & "\data\easyrecruit.gdb"
        ConnectionString.UserID = "sysdba"
        ConnectionString.Password = "masterkey"
        ConnectionString.ServerType = FbServerType.Embedded
        ' No pool: clearing one (CloseConnection, before a backup) detaches on thread-pool workers, where the
        ' embedded engine can hang under Mono; the program keeps its one connection open anyway.
        ConnectionString.Pooling = False

        Try

            MyCon = New DifferentDatabase(ConnectionString.ToString, "MYCON")
            ' Runs before the settings queries below. On a first run it activates one skin,
            ' currency and date row, so that those queries find an active row.
            GetCurrentCulture()

            CurrentSkin = MyCon.ExecuteScalar("SELECT skinnm FROM currentskin WHERE (ACTIVE_FLAG = 1)")
            CurrencyName = MyCon.ExecuteScalar("SELECT currencyname FROM currencymaster WHERE (ACTIVE_FLAG = 1)")
            CurrencySymbol = MyCon.ExecuteScalar("SELECT currencysymbol FROM currencymaster WHERE (ACTIVE_FLAG = 1)")

            ' A stored symbol of "U" is replaced by the euro sign before any form shows it.
            If CurrencySymbol = "U" Then
                CurrencySymbol = "€"
            End If

            DateFormat = MyCon.ExecuteScalar("SELECT dateformat FROM datemaster WHERE (ACTIVE_FLAG = 1)")

            DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(CurrentSkin)


            ' Either limit alone is enough. For example, 100 active candidates with only 3 clients
            ' is already over the limit. Because VB's Or does not short-circuit, both counts are
            ' always queried.
            If MyCon.ExecuteScalar("select count(*) from CANDIDATE where dflag=1") >= CandLimit Or MyCon.ExecuteScalar("select count(*) from CLIENT where dflag=1") >= CompLimit Then
                blnOverLimit = True
            Else
                blnOverLimit = False
            End If

            Dim strKey As String
            ' Both the key and the e-mail come from usermaster without a filter, so they are taken
            ' from the row the query returns first.
            strKey = MyCon.ExecuteScalar("select registrationkey from usermaster")
            strEmailID = MyCon.ExecuteScalar("select email from usermaster")
            strRegTo = strEmailID

            ' Must run before GenerateKey below, which reads strProcMBID.
            GetID()
            ' With no key stored the program is unregistered. The only question is whether the
            ' free limits are exceeded: state 1 if they are, state 3 if not.
            If strKey Is Nothing Or strKey = "" Then
                blnRegister = False
                If blnOverLimit Then
                    state = 1
                Else
                    state = 3
                End If

            Else

                ' The expected key is rebuilt from the e-mail and the hardware id. The hash count
                ' comes from the digits of the id. For example, an id whose digits sum to 20
                ' reduces to 2 in GenerateNo, so each input is hashed twice before the final hash.
                strRegkey = GenerateKey(strEmailID, strProcMBID, GenerateNo(GetNumbersfromID(strProcMBID)))
                If strKey = strRegkey Then
                    blnRegister = True
                    state = 2
                Else
                    blnRegister = False
                    If blnOverLimit Then
                        state = 4
                    Else
                        state = 3
                    End If
                End If
            End If


            optimizeMemory()
            Dim sp As New frmSplash
            sp.ShowDialog()
            sp.Dispose()
            ' Every state except 2 shows frmLicense. Any result other than OK ends the program
            ' before the login or main form appears.
            If state <> 2 Then
                Dim lic As New frmLicense(state, 1)
                If lic.ShowDialog() <> DialogResult.OK Then
                    End
                End If
                lic.Dispose()
            End If


            optimizeMemory()

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error)
            End
        End Try

        optimizeMemory()
        ' Zero remembered users means the login dialog decides whether the main form opens.
        ' Otherwise the active user's name and password are loaded and the main form opens
        ' directly.
        Dim intUserCount As Int16 = MyCon.ExecuteScalar("Select Count(*) From usermaster Where remember=1")
        If intUserCount = 0 Then
            ' Cancelling the login skips the main form, so Main falls through to its end and the
            ' program exits.
            Dim erl As New ERLogin(False)
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide)
            If erl.ShowDialog() = DialogResult.OK Then
                erl.Dispose()
                Try
                    MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading Default Settings")

                    Mainfrm = New ERMain()
                    ' For a registered copy, the buy and activation menu items are hidden before
                    ' the form is shown.
                    If (blnRegister = True) Then
                        Mainfrm.miBuyOnline.Visibility = BarItemVisibility.Never
                        Mainfrm.miActivation.Visibility = BarItemVisibility.Never
                    End If
                    MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide)
                    Mainfrm.ShowDialog()
                Catch ex As Exception
                    MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information)
                End Try

            Else
                erl.Dispose()
            End If

        Else
            strUser = MyCon.ExecuteScalar("Select usernm From usermaster Where active_flag=1")
            ' The stored password is decrypted with the same fixed key StringSecurity uses for
            ' encryption. Changing that key would make existing stored passwords unreadable.
            strPwd = StringSecurity(MyCon.ExecuteScalar("Select pwd From usermaster Where active_flag=1"), SecurityMethod.DecryptString)

            Try
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading Default Settings")

                Mainfrm = New ERMain()
                ' This branch tests state while the login branch tests blnRegister. Main sets
                ' state to 2 exactly when it sets blnRegister to True, so the two tests agree.
                If (state = 2) Then
                    Mainfrm.miBuyOnline.Visibility = BarItemVisibility.Never
                    Mainfrm.miActivation.Visibility = BarItemVisibility.Never
                End If
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide)
                Mainfrm.ShowDialog()

            Catch ex As Exception
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information)
            End Try
        End If
        ' Runs once the main form has closed or the login was cancelled.
        ChangeInContacts = False
    End Sub

    ''' <summary>
    ''' Hashes the e-mail and the id separately iLoop times each, then hashes the two joined with
    ''' "@" to give the key. When iLoop is 0 the loop body never runs and only the final hash is
    ''' taken. Main compares the result with the key stored in usermaster, so any change here
    ''' invalidates existing keys.
    ''' </summary>
    Public Function GenerateKey(ByVal strEmailID1 As String, ByVal strProcID1 As String, ByVal iLoop As Short) As String

        Dim objMD5 As New CMD5
        Dim i As Short
        For i = 1 To iLoop
            strEmailID1 = objMD5.MD5(strEmailID1)
            strProcID1 = objMD5.MD5(strProcID1)
        Next
        GenerateKey = objMD5.MD5(strEmailID1 & "@" & strProcID1)
        objMD5 = Nothing

    End Function
    ''' <summary>
    ''' Adds up every single-character digit in the string and ignores the rest. For example,
    ''' "A7B9@04" gives 7 + 9 + 0 + 4 = 20. An empty string gives 0.
    ''' </summary>
    Public Function GetNumbersfromID(ByVal str As String) As Integer
        Dim j As Integer = 0
        For i As Short = 0 To str.Length - 1
            If IsNumeric(str.Substring(i, 1)) Then
                j = j + str.Substring(i, 1)
            End If
        Next
        Return j
    End Function

    ''' <summary>
    ''' Sums the decimal digits of num. If that sum has two digits it is summed once more. For
    ''' example, 20 gives 2, 99 gives 18 and then 9, and a single digit returns itself. A first sum
    ''' of 19 gives 10, so the result can still have two digits.
    ''' </summary>
    Public Function GenerateNo(ByVal num As Integer) As Integer
        Dim iSum As Integer = 0
        For i As Short = 0 To num.ToString.Length - 1
            iSum = iSum + num.ToString.Substring(i, 1)
        Next
        If iSum.ToString.Length = 2 Then
            num = iSum
            iSum = 0
            For j As Short = 0 To num.ToString.Length - 1
                iSum = iSum + num.ToString.Substring(j, 1)
            Next
        End If
        Return iSum
    End Function

    ''' <summary>
    ''' Reads the processor id of CPU0 and the base board serial number through WMI. When a query
    ''' returns several items the last one wins. A ManagementException only shows a message and
    ''' leaves the earlier value of the field in place. The two values are joined as
    ''' "processor@board" for GenerateKey.
    ''' </summary>
    Public Sub GetID()
        Try
            Dim objcpu As ManagementObjectSearcher
            Dim objcpuitem As ManagementObject

            objcpu = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Processor where DeviceID='CPU0'")
            For Each objcpuitem In objcpu.Get

                strProcessorID = Convert.ToString(objcpuitem("ProcessorId"))
                strProcessorID = strProcessorID.Trim
            Next

        Catch ex As ManagementException
            MessageBox.Show("An error occurred while querying for WMI data: " & ex.Message)
        End Try

        Try
            Dim objMB As ManagementObjectSearcher
            Dim objMBItem As ManagementObject

            objMB = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_BaseBoard")
            For Each objMBItem In objMB.Get

                strMBId = objMBItem("SerialNumber")
                strMBId = strMBId.Trim
            Next
        Catch ex As ManagementException
            MessageBox.Show("An error occurred while querying for WMI data: " & ex.Message)
        End Try

        strProcMBID = strProcessorID & "@" & strMBId
    End Sub


    ''' <summary>
    ''' Turns each character's code into uppercase hexadecimal and pads codes up to 15 with a
    ''' leading zero, so "AB" becomes "4142" and a character with code 10 becomes "0A". The result
    ''' is built by appending to the function's own return value.
    ''' </summary>
    Public Function AsciiToHex(ByVal StrAsc)
        Dim LoopVar As Short
        Dim CurrCharAsc%
        Dim HexText$
        For LoopVar = 1 To Len(StrAsc)
            CurrCharAsc% = Asc(Mid(StrAsc, LoopVar, 1))
            HexText$ = Hex(CurrCharAsc%)
            If CurrCharAsc% <= &HF& Then HexText$ = "0" & HexText$
            AsciiToHex = AsciiToHex & HexText$
        Next LoopVar
        AsciiToHex = Trim(AsciiToHex)
    End Function

    ''' <summary>
    ''' First-run set-up, triggered when no skin row is active. It copies the default entries from
    ''' MISCMSTDEFAULT into MISCMST and activates the currency and date format that match the
    ''' operating system's culture, falling back to '$' and dd/MM/yyyy. It also activates skin 1.
    ''' Once a skin is active this block is skipped on later starts. Errors are shown as a message
    ''' and are not passed on, so Main continues.
    ''' </summary>
    Private Sub GetCurrentCulture()

        Dim sql As String
        Try

            sql = "SELECT COUNT(ACTIVE_FLAG) as CFlag FROM CURRENTSKIN WHERE (ACTIVE_FLAG = 1)"
            If MyCon.ExecuteScalar(sql) <= 0 Then
                sql = "INSERT INTO MISCMST (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL,skillcatid) SELECT CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL,skillcatid FROM MISCMSTDEFAULT"
                MyCon.ExecuteNonQuery(sql)

                ' The current culture's name is used to build a fresh CultureInfo from which the
                ' symbol and the date pattern are read.
                sql = System.Globalization.CultureInfo.CurrentCulture.ToString
                Dim ci As New System.Globalization.CultureInfo(sql)
                Dim strCDateSep As String
                Dim strCCurrSym As String

                ' Despite the variable's name, this holds the whole short date pattern. For en-US
                ' it is "M/d/yyyy", which the match below compares as "M/D/YYYY".
                strCDateSep = ci.DateTimeFormat.ShortDatePattern
                strCCurrSym = ci.NumberFormat.CurrencySymbol

                ' Single quotes in the symbol are doubled before it is pasted into the SQL
                ' literal.
                sql = "SELECT count(CURRENCYSYMBOL) FROM CURRENCYMASTER where currencysymbol='" & strCCurrSym.Replace("'", "''") & "'"
                If MyCon.ExecuteScalar(sql) > 0 Then
                    MyCon.ExecuteScalar("update CURRENCYMASTER set active_flag=1 WHERE CURRENCYSYMBOL = '" & strCCurrSym.Replace("'", "''") & "'")
                Else
                    MyCon.ExecuteScalar("update CURRENCYMASTER set active_flag=1 WHERE CURRENCYSYMBOL = '$'")
                End If

                sql = "SELECT count(dateformat) FROM DATEMASTER where upper(dateformat)='" & strCDateSep.ToUpper.Replace("'", "''") & "'"
                If MyCon.ExecuteScalar(sql) > 0 Then
                    MyCon.ExecuteScalar("update datemaster set active_flag=1 WHERE upper(dateformat) = '" & strCDateSep.ToUpper.Replace("'", "''") & "'")
                Else
                    MyCon.ExecuteScalar("update datemaster set active_flag=1 WHERE dateformat = 'dd/MM/yyyy'")
                End If

                MyCon.ExecuteScalar("update CURRENTSKIN set active_flag=1 WHERE ID = 1")

            End If

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information)
        End Try

    End Sub


    ''' <summary>
    ''' Returns the inner text of the first element with the given tag in the loaded message table,
    ''' for example Message("A43"). For an unknown tag the node list has no first item, so reading
    ''' its text throws. The error is shown in a message box and the function returns Nothing.
    ''' </summary>
    Public Function Message(ByVal tag As String) As String
        Try
            Dim strtag As XmlNodeList
            strtag = xmldoc.GetElementsByTagName(tag)
            Message = strtag.Item(0).InnerText
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Function

    Public Function ERRunning() As Boolean
        Try
            ' Gathers every process with this program's name. The copy that is running this code
            ' is included.
            Dim pcs As Process() = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
            ' Mono lists another copy as "mono-sgen", with the program's file on its command line.
            pcs = pcs.Concat(Process.GetProcessesByName("mono-sgen").Where(Function(p) File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(Path.GetFileName([Assembly].GetExecutingAssembly.Location)))).ToArray()
            ' UBound greater than 0 means at least two entries, that is, this process plus one
            ' more. On an exception a message box is shown and the function keeps its default
            ' value, False.
            If UBound(pcs, 1) > 0 Then
                ERRunning = True
            Else
                ERRunning = False
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Cuts the text of each TextEdit and MemoEdit on the tab page down to the editor's MaxLength.
    ''' A MaxLength of 0 means no limit, and such text is left untouched. The control type is
    ''' matched by its exact full name, so subclasses are skipped. GroupControls are searched
    ''' recursively. For example, "abcdef" with MaxLength 4 becomes "abcd".
    ''' </summary>
    Public Sub SetTextValuesInLength(ByVal grb As DevExpress.XtraTab.XtraTabPage)
        Dim ctl As Control
        For Each ctl In grb.Controls

            If ctl.GetType.ToString = "DevExpress.XtraEditors.TextEdit" Then
                If CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.TextEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.TextEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraEditors.MemoEdit" Then
                If CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.MemoEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.MemoEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraEditors.GroupControl" Then
                SetTextValuesInLength(CType(ctl, DevExpress.XtraEditors.GroupControl))
            End If

        Next
    End Sub
    ''' <summary>
    ''' Same truncation as the tab page version, applied to a group box. Nested GroupControls are
    ''' searched recursively.
    ''' </summary>
    Public Sub SetTextValuesInLength(ByVal grb As DevExpress.XtraEditors.GroupControl)
        Dim ctl As Control
        For Each ctl In grb.Controls

            If ctl.GetType.ToString = "DevExpress.XtraEditors.TextEdit" Then
                If CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.TextEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.TextEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraEditors.MemoEdit" Then
                If CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.MemoEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.MemoEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraEditors.GroupControl" Then
                SetTextValuesInLength(CType(ctl, DevExpress.XtraEditors.GroupControl))
            End If

        Next
    End Sub
    ''' <summary>
    ''' Same truncation for a user control's direct editors. From here the recursion descends only
    ''' into XtraTabPage children.
    ''' </summary>
    Public Sub SetTextValuesInLength(ByVal grb As DevExpress.XtraEditors.XtraUserControl)
        Dim ctl As Control
        For Each ctl In grb.Controls
            If ctl.GetType.ToString = "DevExpress.XtraEditors.TextEdit" Then
                If CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.TextEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.TextEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraEditors.MemoEdit" Then
                If CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.MemoEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.MemoEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraTab.XtraTabPage" Then
                SetTextValuesInLength(CType(ctl, DevExpress.XtraTab.XtraTabPage))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same truncation for a form's direct editors. From here the recursion descends only into
    ''' XtraTabPage children.
    ''' </summary>
    Public Sub SetTextValuesInLength(ByVal grb As DevExpress.XtraEditors.XtraForm)
        Dim ctl As Control
        For Each ctl In grb.Controls


            If ctl.GetType.ToString = "DevExpress.XtraEditors.TextEdit" Then
                If CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.TextEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.TextEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.TextEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraEditors.MemoEdit" Then
                If CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength <> 0 Then
                    CType(ctl, DevExpress.XtraEditors.MemoEdit).Text = Mid(CType(ctl, DevExpress.XtraEditors.MemoEdit).Text, 1, CType(ctl, DevExpress.XtraEditors.MemoEdit).Properties.MaxLength)
                End If
            ElseIf ctl.GetType.ToString() = "DevExpress.XtraTab.XtraTabPage" Then
                SetTextValuesInLength(CType(ctl, DevExpress.XtraTab.XtraTabPage))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Trims the text and doubles its single quotes so it can be pasted into an SQL string literal.
    ''' For example, " O'Neil " becomes "O''Neil". On an exception a message is shown and the
    ''' function returns Nothing.
    ''' </summary>
    Public Function ReplaceStr(ByVal str As String) As String
        Try
            ReplaceStr = Replace(Trim(str), "'", "''")
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Selects encryption or decryption with a key fixed in the code. The same key must be used for
    ''' both directions, because stored passwords and registry trial values are only readable with
    ''' it. An OperationMethod outside the enum returns Nothing.
    ''' </summary>
    Public Function StringSecurity(ByVal OperationString As String, ByVal OperationMethod As SecurityMethod) As String

        Dim Password As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Select Case OperationMethod
            Case SecurityMethod.EncryptString
                Return EncryptString128Bit(OperationString, Password)
            Case SecurityMethod.DecryptString
                Return DecryptString128Bit(OperationString, Password)
        End Select

    End Function
    Public Enum SecurityMethod
        EncryptString
        DecryptString
    End Enum
    ''' <summary>
    ''' Strips nulls and encodes the text as ASCII, so non-ASCII characters become '?'. It then
    ''' encrypts with Rijndael using a fixed IV and returns Base64. The key text is cut or padded
    ''' with "X" to exactly 32 ASCII characters, so the key is 256 bits long; a 10-character key
    ''' gets 22 "X" appended. The IV must stay identical to the one in DecryptString128Bit or round
    ''' trips fail.
    ''' </summary>
    Private Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String

        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncoded() As Byte
        Dim bytIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objCryptoStream As CryptoStream
        Dim objMemoryStream As New MemoryStream
        Dim objRij As RijndaelManaged
        'Convert strings into byte arrays.
        Try
            ' Null characters are removed before encrypting because the decrypting side strips
            ' them from its output. Removing them here keeps the round trip exact.
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
            bytValue = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            intLength = Len(vstrEncryptionKey)
            If intLength >= 32 Then
                vstrEncryptionKey = Strings.Left(vstrEncryptionKey, 32)
            Else
                intLength = Len(vstrEncryptionKey)
                intRemaining = 32 - intLength
                vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "X")
            End If

            bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)
            objRij = New RijndaelManaged
        Catch Exc As Exception
            Throw Exc
        End Try


        'Perform the encryption.
        Try
            objCryptoStream = New CryptoStream( _
            objMemoryStream, objRij.CreateEncryptor(bytKey, bytIV), _
            CryptoStreamMode.Write)
            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            ' FlushFinalBlock writes the padded last block into the memory stream. Without it,
            ' ToArray would miss the final block of ciphertext.
            objCryptoStream.FlushFinalBlock()

            bytEncoded = objMemoryStream.ToArray
            objMemoryStream.Close()
            objCryptoStream.Close()

        Catch Exc As Exception
            Throw Exc
        Finally
            optimizeMemory()
        End Try

        Return Convert.ToBase64String(bytEncoded)

    End Function
    ''' <summary>
    ''' Reverses EncryptString128Bit: it Base64-decodes, derives the same 32-character key and
    ''' decrypts with the same IV. The plaintext is read into a zero-filled buffer larger than
    ''' itself, and the zero bytes left at the end are removed by StripNullCharacters. Invalid
    ''' Base64 or a wrong key raises an exception that is passed back to the caller.
    ''' </summary>
    Private Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        Dim bytKey() As Byte
        Dim bytIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
        Dim bytDataToBeDecrypted() As Byte
        Dim objRij As New RijndaelManaged
        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim bytTemp() As Byte
        Dim strReturnString As String = String.Empty
        Dim intLength As Integer
        Dim intRemaining As Integer
        Try
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
            intLength = Len(vstrDecryptionKey)
            If intLength >= 32 Then
                vstrDecryptionKey = Strings.Left(vstrDecryptionKey, 32)
            Else
                intLength = Len(vstrDecryptionKey)
                intRemaining = 32 - intLength
                vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "X")
            End If
            bytKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)


            ' ReDim with an upper bound of n creates n + 1 elements. Since padding makes the
            ' ciphertext at least as long as the plaintext, the buffer always has room for it. For
            ' example, 16 bytes of ciphertext give a 17-byte buffer.
            ReDim bytTemp(bytDataToBeDecrypted.Length)
            objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

        Catch Exc As Exception
            Throw Exc
        End Try

        Try

            objCryptoStream = New CryptoStream(objMemoryStream, _
            objRij.CreateDecryptor(bytKey, bytIV), _
            CryptoStreamMode.Read)

            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
            objMemoryStream.Close()
            objCryptoStream.Close()


            objCryptoStream = Nothing
            objMemoryStream = Nothing

        Catch Exc As Exception
            Throw Exc
        End Try

        Return StripNullCharacters(System.Text.Encoding.ASCII.GetString(bytTemp))
    End Function


    ''' <summary>
    ''' Moves focus to the first grid row whose value in fieldName equals fieldValue. It gives up
    ''' silently if no column has a caption or field name equal to fieldName, ignoring case. The
    ''' search runs over RowCount, so only rows the view currently holds are visited. If nothing
    ''' matches, the focused row stays as it was.
    ''' </summary>
    Public Sub SetCursorOnEditedRow(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal fieldName As String, ByVal fieldValue As String)
        Dim rowHandle As Integer
        Dim rowfound As Boolean
        Try

            rowfound = False

            For i As Integer = 0 To view.Columns.Count - 1
                If view.Columns(i).Caption.ToUpper = fieldName.ToUpper = True Or view.Columns(i).FieldName.ToUpper = fieldName.ToUpper = True Then
                    rowfound = True
                    Exit For
                End If
            Next

            If rowfound = False Then Exit Sub

            For rowHandle = 0 To view.RowCount - 1
                If view.GetRowCellValue(rowHandle, fieldName.ToUpper) = fieldValue Then
                    view.FocusedRowHandle = rowHandle
                    Exit For
                End If
            Next rowHandle

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Searches the incoming string for a null starting at intPosition, and at each hit drops the
    ''' character at that position from the result. The loop ends when no null is found or the
    ''' position runs past the result's length. For trailing nulls, as left by DecryptString128Bit,
    ''' "ab" followed by three nulls loses one null per pass and ends as "ab".
    ''' </summary>
    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        'This removes the unicode null character that can get inserted during the encryption process.
        Dim intPosition As Integer
        intPosition = 1


        StripNullCharacters = vstrStringWithNulls

        Do While intPosition > 0
            intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

            If intPosition > 0 Then
                StripNullCharacters = Left(StripNullCharacters, intPosition - 1) _
                & Right(StripNullCharacters, Len(StripNullCharacters) - intPosition)
            End If

            If intPosition > StripNullCharacters.Length Then
                Exit Do
            End If
        Loop
    End Function


    ''' <summary>
    ''' Walks the declared instance properties of a form, both public and non-public, through
    ''' reflection. VB exposes designer controls declared WithEvents as properties, so this reaches
    ''' the controls. DateEdits get DateFormat as display format, edit format and date mask.
    ''' GridViews get the RowCellStyle handler, and tab controls get the default paint style.
    ''' Calling it twice on one form attaches the grid handler twice. An error on one property is
    ''' shown and the loop moves on.
    ''' </summary>
    Public Sub IntializeSecurity(ByRef ParentObject As Object, Optional ByVal Track As Boolean = False, Optional ByVal FormName As String = "")
        Dim objField As Object
        Dim objproperties As System.Reflection.PropertyInfo()
        objproperties = ParentObject.GetType().GetProperties(Reflection.BindingFlags.DeclaredOnly Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        For Each objProperty As Reflection.PropertyInfo In objproperties

            objField = objProperty.GetValue(ParentObject, Nothing)
            Try

                If Not objField Is Nothing Then
                    Dim sControlName As String = objField.GetType().ToString().ToUpper
                    If sControlName = "DevExpress.XtraEditors.DateEdit".ToUpper Then
                        ' Late-bound access, resolved at run time on the DateEdit. With DateFormat
                        ' "dd/MM/yyyy", the editor both shows and accepts dates in that pattern.
                        objField.Properties.DisplayFormat.FormatType = FormatType.Custom
                        objField.Properties.DisplayFormat.FormatString = DateFormat
                        objField.Properties.EditFormat.FormatType = FormatType.Custom
                        objField.Properties.EditFormat.FormatString = DateFormat
                        objField.Properties.Mask.EditMask = DateFormat
                        objField.Properties.Mask.MaskType = MaskType.DateTime

                    ElseIf sControlName = "DevExpress.XtraGrid.Views.Grid.GridView".ToUpper Then
                        AddHandler CType(objField, DevExpress.XtraGrid.Views.Grid.GridView).RowCellStyle, AddressOf Grid_RowCellStyle
                    ElseIf sControlName = "DevExpress.XtraTab.XtraTabControl".ToUpper Then
                        objField.PaintStyleName = "Default"
                    End If
                Else
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        Next
        optimizeMemory()
    End Sub

    ''' <summary>
    ''' Rows with a negative handle, such as the auto-filter row that SetGridColors turns on, get
    ''' FilterRowColor. Data rows, whose handles start at 0, keep their normal appearance.
    ''' </summary>
    Private Sub Grid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        If e.RowHandle >= 0 Then Return
        DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, FilterRowColor)

    End Sub

    ''' <summary>
    ''' Passing -1 for both sizes asks the operating system to trim this process's working set. Any
    ''' failure, including the kernel32 call being unavailable, is caught and shown in a message
    ''' box.
    ''' </summary>
    Public Sub optimizeMemory()
        Try
            Dim hProcess As Process = System.Diagnostics.Process.GetCurrentProcess
            SetProcessWorkingSetSize(hProcess.Handle, -1, -1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tries to open the file for reading with a read lock and closes it straight away. A file
    ''' another program has locked, or one that is missing, makes the open fail, and the function
    ''' then returns False. FillRtf calls this before converting.
    ''' </summary>
    Public Function CheckOpen(ByVal path As String) As Boolean
        Dim fileid As Integer
        Try
            fileid = FreeFile()
            FileOpen(fileid, path, OpenMode.Random, OpenAccess.Read, OpenShare.LockRead)
            FileClose(fileid)
            CheckOpen = True
        Catch ex As Exception
            CheckOpen = False
        End Try

    End Function

    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal procHandle As IntPtr, ByVal min As Int32, ByVal max As Int32) As Boolean
    ''' <summary>
    ''' Fills the combo box with one DataItem per row of "Select id,name From tabname", with the
    ''' second column as the text and the first as the key, and selects the first item. The names
    ''' are pasted into the SQL as given, so they must be valid column and table names. The reader
    ''' is closed in Finally even when the query fails.
    ''' </summary>
    Public Function PopulateCombo(ByVal combo As DevExpress.XtraEditors.ComboBoxEdit, ByVal id As String, ByVal name As String, ByVal tabname As String, Optional ByVal desc As String = Nothing)
        Dim dr As FbDataReader
        Dim sSQL As String
        sSQL = "Select " & id & "," & name & " From " & tabname
        Try
            dr = MyCon.ExecuteReader(sSQL)
            combo.Properties.Items.Clear()
            Do While dr.Read
                combo.Properties.Items.Add(New DataItem(dr.Item(1), CLng(dr.Item(0))))
            Loop
            If combo.Properties.Items.Count > 0 Then combo.SelectedIndex = 0
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information)
        Finally
            If Not dr Is Nothing Then dr.Close()
        End Try
    End Function


    ''' <summary>
    ''' Applies a fixed green-toned palette to every appearance element of the view. It then locks
    ''' the layout: no column moving and no column, footer or group panel menus. Even-row colouring
    ''' and the auto-filter row are switched on, and the group panel is hidden.
    ''' </summary>
    Public Sub SetGridColors(ByVal View As DevExpress.XtraGrid.Views.Grid.GridView)
        'Header and Footer Panel Color
        View.Appearance.ColumnFilterButton.BackColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.ColumnFilterButton.BackColor2 = Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        View.Appearance.ColumnFilterButton.BorderColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.ColumnFilterButton.ForeColor = Color.Black
        View.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        View.Appearance.ColumnFilterButton.Options.UseBackColor = True
        View.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        View.Appearance.ColumnFilterButton.Options.UseForeColor = True

        View.Appearance.ColumnFilterButtonActive.BackColor = Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        View.Appearance.ColumnFilterButtonActive.BackColor2 = Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        View.Appearance.ColumnFilterButtonActive.BorderColor = Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        View.Appearance.ColumnFilterButtonActive.ForeColor = Color.Black
        View.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        View.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        View.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        View.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True

        View.Appearance.Empty.BackColor = Color.White
        View.Appearance.Empty.Options.UseBackColor = True

        View.Appearance.EvenRow.BackColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.EvenRow.ForeColor = Color.Black
        View.Appearance.EvenRow.Options.UseBackColor = True
        View.Appearance.EvenRow.Options.UseForeColor = True

        View.Appearance.FilterCloseButton.BackColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.FilterCloseButton.BackColor2 = Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        View.Appearance.FilterCloseButton.BorderColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.FilterCloseButton.ForeColor = Color.Black
        View.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        View.Appearance.FilterCloseButton.Options.UseBackColor = True
        View.Appearance.FilterCloseButton.Options.UseBorderColor = True
        View.Appearance.FilterCloseButton.Options.UseForeColor = True

        View.Appearance.FilterPanel.BackColor = Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        View.Appearance.FilterPanel.ForeColor = Color.White
        View.Appearance.FilterPanel.Options.UseBackColor = True
        View.Appearance.FilterPanel.Options.UseForeColor = True

        View.Appearance.FixedLine.BackColor = Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        View.Appearance.FixedLine.Options.UseBackColor = True

        View.Appearance.FocusedCell.BackColor = Color.White
        View.Appearance.FocusedCell.ForeColor = Color.Black
        View.Appearance.FocusedCell.Options.UseBackColor = True
        View.Appearance.FocusedCell.Options.UseForeColor = True

        View.Appearance.FocusedRow.BackColor = Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        View.Appearance.FocusedRow.ForeColor = Color.White
        View.Appearance.FocusedRow.Options.UseBackColor = True
        View.Appearance.FocusedRow.Options.UseForeColor = True

        View.Appearance.FooterPanel.BackColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.FooterPanel.BackColor2 = Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        View.Appearance.FooterPanel.BorderColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.FooterPanel.ForeColor = Color.Black
        View.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        View.Appearance.FooterPanel.Options.UseBackColor = True
        View.Appearance.FooterPanel.Options.UseBorderColor = True
        View.Appearance.FooterPanel.Options.UseForeColor = True

        View.Appearance.GroupButton.BackColor = Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        View.Appearance.GroupButton.BorderColor = Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        View.Appearance.GroupButton.ForeColor = Color.Black
        View.Appearance.GroupButton.Options.UseBackColor = True
        View.Appearance.GroupButton.Options.UseBorderColor = True
        View.Appearance.GroupButton.Options.UseForeColor = True

        View.Appearance.GroupFooter.BackColor = Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        View.Appearance.GroupFooter.BorderColor = Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        View.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        View.Appearance.GroupFooter.ForeColor = Color.Black
        View.Appearance.GroupFooter.Options.UseBackColor = True
        View.Appearance.GroupFooter.Options.UseBorderColor = True
        View.Appearance.GroupFooter.Options.UseFont = True
        View.Appearance.GroupFooter.Options.UseForeColor = True

        View.Appearance.GroupPanel.BackColor = Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        View.Appearance.GroupPanel.ForeColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.GroupPanel.Options.UseBackColor = True
        View.Appearance.GroupPanel.Options.UseForeColor = True

        View.Appearance.GroupRow.BackColor = Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        View.Appearance.GroupRow.BorderColor = Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        View.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        View.Appearance.GroupRow.ForeColor = Color.Black
        View.Appearance.GroupRow.Options.UseBackColor = True
        View.Appearance.GroupRow.Options.UseBorderColor = True
        View.Appearance.GroupRow.Options.UseFont = True
        View.Appearance.GroupRow.Options.UseForeColor = True

        View.Appearance.HeaderPanel.BackColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.HeaderPanel.BackColor2 = Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        View.Appearance.HeaderPanel.BorderColor = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        View.Appearance.HeaderPanel.ForeColor = Color.Black
        View.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        View.Appearance.HeaderPanel.Options.UseBackColor = True
        View.Appearance.HeaderPanel.Options.UseBorderColor = True
        View.Appearance.HeaderPanel.Options.UseForeColor = True

        View.Appearance.HideSelectionRow.BackColor = Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        View.Appearance.HideSelectionRow.ForeColor = Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        View.Appearance.HideSelectionRow.Options.UseBackColor = True
        View.Appearance.HideSelectionRow.Options.UseForeColor = True

        View.Appearance.HorzLine.BackColor = Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        View.Appearance.HorzLine.Options.UseBackColor = True

        View.Appearance.Preview.BackColor = Color.LightGoldenrodYellow
        View.Appearance.Preview.ForeColor = Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        View.Appearance.Preview.Options.UseBackColor = True
        View.Appearance.Preview.Options.UseForeColor = True

        View.Appearance.Row.BackColor = Color.White
        View.Appearance.Row.ForeColor = Color.Black
        View.Appearance.Row.Options.UseBackColor = True
        View.Appearance.Row.Options.UseForeColor = True

        View.Appearance.RowSeparator.BackColor = Color.White
        View.Appearance.RowSeparator.Options.UseBackColor = True

        View.Appearance.SelectedRow.BackColor = Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        View.Appearance.SelectedRow.ForeColor = Color.White
        View.Appearance.SelectedRow.Options.UseBackColor = True
        View.Appearance.SelectedRow.Options.UseForeColor = True

        View.Appearance.TopNewRow.BackColor = Color.White
        View.Appearance.TopNewRow.Options.UseBackColor = True

        View.Appearance.VertLine.BackColor = Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        View.Appearance.VertLine.Options.UseBackColor = True

        ' These option settings come after the colours, so a view styled here also loses its
        ' customisation menus.
        View.OptionsCustomization.AllowColumnMoving = False
        View.OptionsMenu.EnableColumnMenu = False
        View.OptionsMenu.EnableFooterMenu = False
        View.OptionsMenu.EnableGroupPanelMenu = False
        View.OptionsView.EnableAppearanceEvenRow = True
        View.OptionsView.ShowAutoFilterRow = True
        View.OptionsView.ShowGroupPanel = False
    End Sub

    ' Opens a file or an address with the program that the desktop gives it, as the Windows shell does.
    ' Mono's Process.Start runs programs only, so elsewhere the desktop's opener, xdg-open, is handed the path.
    Public Function ShellOpen(ByVal target As String) As Process
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return Process.Start(target)
        ' Backslashes become forward slashes so that paths built with "\" elsewhere resolve. For
        ' example, "/home/u/Data\Resumes\cv.doc" becomes "/home/u/Data/Resumes/cv.doc". The quotes
        ' keep a path with spaces as one argument.
        Return Process.Start("xdg-open", """" & target.Replace("\", "/") & """")
    End Function

    ''' <summary>
    ''' Writes the bytes to the temporary folder under the name's file part only, overwriting any
    ''' existing file, and opens it with the desktop's associated program. Any failure shows message
    ''' A136 instead of raising an error.
    ''' </summary>
    Public Sub ViewAttachment(ByVal mydata() As Byte, ByVal strname As String)
        Try
            ' GetFileName drops directory parts from the name, so "docs\cv.pdf" is written as
            ' cv.pdf directly in the temporary folder.
            Dim strFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, System.IO.Path.GetFileName(strname))
            Dim strm As New FileStream(strFile, FileMode.Create, FileAccess.Write)
            strm.Write(mydata, 0, mydata.Length)
            Application.DoEvents()
            strm.Close()
            Application.DoEvents()
            ShellOpen(strFile)
            Application.DoEvents()
        Catch ex As Exception
            MyCon.InformationMessage(Message("A136"), MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Converts a document to RTF in a fixed temporary file and loads it into the RichTextBox. It
    ''' returns True only when Doc2Rtf.ConvertFile reports success. A missing or locked source file
    ''' shows message A43 and returns False. Each call replaces the previous temporary file, so only
    ''' one converted document exists at a time.
    ''' </summary>
    Public Function FillRtf(ByVal strFile As String, ByRef Rich As System.Windows.Forms.RichTextBox) As Boolean
        Dim f As FileInfo

        f = New FileInfo(strFile)

        If f.Exists Then
            If Not System.IO.Directory.Exists(IO.Path.GetTempPath & "ERIR") Then
                System.IO.Directory.CreateDirectory(IO.Path.GetTempPath & "ERIR")
            End If
            Dim outFile As String = IO.Path.GetTempPath & "ERIR\tempER.rtf"
            ' The old output is made writable before it is deleted, so a read-only leftover does
            ' not block the delete.
            If System.IO.File.Exists(outFile) Then
                System.IO.File.SetAttributes(outFile, IO.FileAttributes.Normal)
                System.IO.File.Delete(outFile)
            End If
            'clear the previous file
            Application.DoEvents()
            If CheckOpen(strFile) Then
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Converting document..")
                Dim doc As New Doc2Rtf
                ' Clears the source file's attributes, including read-only, before the converter
                ' opens it.
                IO.File.SetAttributes(strFile, IO.FileAttributes.Normal)
                If doc.ConvertFile(strFile, outFile) = True Then
                    Rich.LoadFile(outFile)
                    FillRtf = True
                Else
                    Rich.Text = ""
                    FillRtf = False
                End If
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide)
            Else
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide)
                MyCon.InformationMessage(Message("A43"), MessageBoxIcon.Information)
                FillRtf = False
            End If
        Else
            MyCon.InformationMessage(Message("A43"), MessageBoxIcon.Information)
        End If
    End Function

    ''' <summary>
    ''' Empties a folder recursively. Each subfolder is first emptied, then has its attributes reset
    ''' and is removed, and each file is set to Normal and deleted. The folder named by dirName
    ''' itself is kept. Any error ends the whole operation silently and leaves the remaining entries
    ''' in place.
    ''' </summary>
    Public Sub DeleteFolder(ByVal dirName As String)
        Dim folderInfo As DirectoryInfo

        Try

            ' A separator is appended when missing, so "C:\tmp\x" becomes "C:\tmp\x\" before
            ' listing.
            If Not dirName.EndsWith(Path.DirectorySeparatorChar) Then
                dirName = dirName & Path.DirectorySeparatorChar
            End If

            Dim entries() As String = Directory.GetFileSystemEntries(dirName)
            Dim strEntry As String
            For Each strEntry In entries

                If Directory.Exists(strEntry) Then
                    DeleteFolder(strEntry)
                    folderInfo = New DirectoryInfo(strEntry)
                    folderInfo.Attributes = FileAttributes.Normal
                    Directory.Delete(strEntry)
                    folderInfo = Nothing
                ElseIf File.Exists(strEntry) Then
                    File.SetAttributes(strEntry, FileAttributes.Normal)
                    File.Delete(strEntry)
                End If

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens frmPopUp next to a text box and copies the chosen text and Tag back when OK is
    ''' pressed. The box's current Tag is passed in as the existing selection. The offset comes from
    ''' adding Left and Top of the box and each ancestor that has a parent, and the form's own
    ''' position is added on top. The variable [Type] holds the pop-up's x position.
    ''' </summary>
    Public Sub ShowQuick(ByVal frm As DevExpress.XtraEditors.XtraForm, ByRef txt As DevExpress.XtraEditors.TextEdit, ByVal qry As String, ByVal strDisplay As String, ByVal UniqueField As String, Optional ByVal NewEntryButton As Boolean = False, Optional ByVal MasterEntryCode As String = "", Optional ByVal strKeyAscii As String = "", Optional ByVal CheckBoxFlag As Boolean = False, Optional ByVal Refid As Integer = 0)
        Dim [Type] As Single
        Dim Form1 As New frmPopUp()
        Dim d As Single = 366
        Dim left As Single
        Dim top As Single
        Dim obj As Object = txt
        Do While Not obj.parent Is Nothing
            left = left + obj.left
            top = top + obj.top
            obj = obj.Parent
        Loop
        ' A negative offset places the pop-up at the left screen edge. Otherwise it starts 2
        ' pixels right of the box.
        If (frm.Left < 0 And left < 0) Then
            [Type] = 0
        ElseIf left < 0 Then
            [Type] = 0
        Else
            [Type] = (frm.Left + left) + 2
        End If
        ' Keeps a 366-pixel-wide pop-up on screen. For example, with a 1366-pixel screen and x =
        ' 1200, only 166 pixels remain, so x moves to 1200 - (366 - 166) = 1000. A result below 0
        ' is clamped to 0.
        If (Screen.PrimaryScreen.Bounds.Width - [Type]) <= 366 Then
            [Type] = [Type] - (d - (Screen.PrimaryScreen.Bounds.Width - [Type]))
        End If
        If [Type] < 0 Then [Type] = 0
        'If y greater than half the screen, then display above
        If ((frm.Top + top) > Screen.PrimaryScreen.Bounds.Height / 2) Then
            ' Below the middle of the screen, "T" is passed with a top 1.5 box heights under the
            ' box's y. Otherwise "B" is passed with 2.5 heights. For example, on a 768-pixel
            ' screen a box at y 400 is past 384 and gets "T".
            Dim tmpTop As Single
            tmpTop = frm.Top + top + txt.Height + txt.Height / 2
            Form1 = New frmPopUp(qry, strDisplay, UniqueField, tmpTop, [Type], "T"c, NewEntryButton, MasterEntryCode, strKeyAscii, CheckBoxFlag, CType(txt.Tag, String), Refid)
        Else
            Form1 = New frmPopUp(qry, strDisplay, UniqueField, frm.Top + top + txt.Height * 2 + txt.Height / 2, [Type], "B"c, NewEntryButton, MasterEntryCode, strKeyAscii, CheckBoxFlag, CType(txt.Tag, String), Refid)
        End If
        If (Form1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txt.Text = Form1.TextValue
            txt.Tag = Form1.TagValue
        End If
        Form1.Dispose()
    End Sub
    ''' <summary>
    ''' Keeps trial data as encrypted values under HKLM\Software\SYSERDK: an install date and a
    ''' flag. A missing key is created with today's date and the flag "TRUE", and the function
    ''' reports True. Only a stored "FALSE" allows a False result, and only while the remaining days
    ''' stay between 1 and LicenseDays. Any other flag, or any error such as unreadable values or no
    ''' write access, gives True.
    ''' </summary>
    Public Function IsTrialPeriodExpired() As Boolean
        Dim datardate As String
        Dim flagsav As Boolean
        Dim fval As String
        Dim mm, dd As Byte
        Dim yy As Short
        Try
            If Registry.LocalMachine.OpenSubKey("Software\SYSERDK") Is Nothing Then
                fval = StringSecurity(Format(Today, "MM/dd/yyyy"), SecurityMethod.EncryptString)
                Registry.LocalMachine.CreateSubKey("Software\SYSERDK").SetValue("INSTALLDATE", fval)
                fval = StringSecurity("TRUE", SecurityMethod.EncryptString)
                Registry.LocalMachine.CreateSubKey("Software\SYSERDK").SetValue("INSTALLFLAG", fval)
                flagsav = True

            Else
                datardate = Registry.LocalMachine.OpenSubKey("Software\SYSERDK", False).GetValue("INSTALLDATE")
                datardate = StringSecurity(datardate, SecurityMethod.DecryptString)
                fval = Registry.LocalMachine.OpenSubKey("Software\SYSERDK", False).GetValue("INSTALLFLAG")
                fval = StringSecurity(fval, SecurityMethod.DecryptString)
                If fval = "FALSE" Then

                    ' Fixed offsets 0, 3 and 6 assume two-digit month and day and a one-character
                    ' separator, matching the "MM/dd/yyyy" format written above.
                    mm = datardate.Substring(0, 2)
                    dd = datardate.Substring(3, 2)
                    yy = datardate.Substring(6, 4)
                    ' Days from today to the install date plus 30. An install 20 days ago leaves
                    ' 10. A date 5 days in the future gives 35, which exceeds LicenseDays and is
                    ' treated as expired, as is 0 or less.
                    leftDays = DateDiff(DateInterval.Day, Today, New Date(yy, mm, dd).AddDays(LicenseDays))

                    If leftDays <= 0 Or leftDays > LicenseDays Then
                        fval = StringSecurity("TRUE", SecurityMethod.EncryptString)
                        Registry.LocalMachine.CreateSubKey("Software\SYSERDK").SetValue("INSTALLFLAG", fval)
                        flagsav = True
                    Else
                        flagsav = False
                    End If
                ElseIf fval = "TRUE" Then
                    flagsav = True

                Else
                    flagsav = True
                End If
            End If
        Catch ex As Exception
            flagsav = True
        End Try
        Return (flagsav)
    End Function
    ''' <summary>
    ''' Reads TaskReminder1.xml and then TaskReminder2.xml into one DataSet, so the second read
    ''' merges into the tables of the first. The combined data is written as a fresh
    ''' TaskReminder.xml. OpenOrCreate creates either input file when it is missing. These paths use
    ''' Application.StartupPath rather than ApplicationPath.
    ''' </summary>
    Public Sub updatexml()
        Dim NewXMLs As New DataSet
        Dim OldXMLs As New DataSet

        Dim fs As New FileStream(Application.StartupPath & "\data\TaskReminder1.xml", FileMode.OpenOrCreate)
        NewXMLs.Clear()
        NewXMLs.ReadXml(fs)
        fs.Close()
        fs = New FileStream(Application.StartupPath & "\data\TaskReminder2.xml", FileMode.OpenOrCreate)

        NewXMLs.ReadXml(fs)
        fs.Close()
        NewXMLs.AcceptChanges()

        If File.Exists(Application.StartupPath & "\data\TaskReminder.xml") Then
            File.Delete(Application.StartupPath & "\data\TaskReminder.xml")
        End If
        fs = New FileStream(Application.StartupPath & "\data\TaskReminder.xml", FileMode.OpenOrCreate)
        NewXMLs.WriteXml(fs)
        fs.Close()
    End Sub
    ''' <summary>
    ''' Copies an embedded resource to Dir &amp; StrFile unless that file already exists. Dir is
    ''' joined without a separator, so it must already end with one. The buffer is sized from the
    ''' resource length, filled with a single Read and written out whole.
    ''' </summary>
    Private Function GetResource(ByVal Dir As String, ByVal StrFile As String, ByVal Resource As String)

        If File.Exists(Dir & StrFile) Then Exit Function

        Dim fs As New FileStream(Dir & StrFile, FileMode.Create, FileAccess.Write)
        Dim Arr((CInt([Assembly].GetExecutingAssembly.GetManifestResourceStream(Resource).Length) - 1)) As Byte
        [Assembly].GetExecutingAssembly.GetManifestResourceStream(Resource).Read(Arr, 0, [Assembly].GetExecutingAssembly.GetManifestResourceStream(Resource).Length)
        Application.DoEvents()
        fs.Write(Arr, 0, [Assembly].GetExecutingAssembly.GetManifestResourceStream(Resource).Length)
        Application.DoEvents()
        [Assembly].GetExecutingAssembly.GetManifestResourceStream(Resource).Close()
        Application.DoEvents()
        fs.Close()

    End Function

    ''' <summary>
    ''' The first query returns the CNTCODE the ordering puts first, and that value is converted to
    ''' Boolean. When it converts to True, the function returns the largest CNTCODE. When it
    ''' converts to False, for example a first code of 0, the function returns the string "1".
    ''' </summary>
    Public Function GetMaxCandidate()
        Dim sSQL As String
        If MyCon.ExecuteScalar("Select CNTCODE From CANDIDATE Order By CNTCODE") Then
            sSQL = "Select Max(CNTCODE) From CANDIDATE"
            GetMaxCandidate = MyCon.ExecuteScalar(sSQL)
        Else
            sSQL = CType(1, String)
            GetMaxCandidate = sSQL
        End If
    End Function

    ''' <summary>
    ''' Reports whether StrValue contains any character of Pattern by placing Pattern inside a regex
    ''' character class. For example, Pattern "@#$" against "a#b" builds "([@#$])", which matches
    ''' '#'. Because And binds tighter than Or, the early exit fires when both strings contain "]"
    ''' or both contain "+". Those two characters are then removed from Pattern, and others are
    ''' escaped or doubled. An exception leaves the result False.
    ''' </summary>
    Public Function Checkstring(ByVal StrValue As String, ByVal Pattern As String) As Boolean

        Try
            If InStr(StrValue, "]") > 0 And InStr(Pattern, "]") > 0 Or InStr(StrValue, "+") > 0 And InStr(Pattern, "+") > 0 Then
                Checkstring = True
                Exit Function
            End If

            Pattern = Pattern.Replace("]", "")
            ' Backslashes are doubled so they stay literal inside the character class. Doubling
            ' the brackets, braces and quotes only repeats characters within the class, so the set
            ' being matched is unchanged.
            Pattern = Pattern.Replace("\", "\\")
            Pattern = Pattern.Replace(")", "))")
            Pattern = Pattern.Replace("(", "((")
            Pattern = Pattern.Replace("{", "{{")
            Pattern = Pattern.Replace("}", "}}")
            Pattern = Pattern.Replace("^", "^^")
            Pattern = Pattern.Replace("+", "")
            Pattern = Pattern.Replace("""", """""")

            Pattern = "([" & Pattern & "])"

            If Regex.Match(StrValue, Pattern).Success Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try

    End Function

    Private Sub test()

    End Sub
End Module
