' Static entry point and shared hub of a handheld client that runs on the device's coredll
' platform. Main runs a fixed order: it reads the decimal separator and configuration, starts the
' server watcher and script client, builds the status bar, and points ML at the language file. It
' then hides the device shell, builds every form behind a splash progress bar, and runs the login
' form as the message loop. ActiveWindow switches between those prebuilt forms and carries the one
' shared status bar into whichever form is shown. Shared helpers convert quantities between the
' database's "." separator and the device culture, load CSV, pad columns, convert hex, and hand
' over to the loader for upgrades. A one-second timer and the watcher's event keep the status
' icons current.
Imports DalleTro.Windows.Forms
Imports DalleTro.Configuration
Imports System.ComponentModel
Imports System.Reflection
Imports DalleTro.Data
Imports System.Net.NetworkInformation
Imports OpenNETCF.Net
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Globalization

''' <summary>
''' All members are Shared, so every form reaches this single state through MAIN without holding an
''' instance.
''' </summary>
Friend Class MAIN
    ''' <summary>
    ''' Backing field of ActiveWindow; it stays Nothing until Main shows the login form.
    ''' </summary>
    Private Shared frmActiveWindow As Form
    ''' <summary>
    ''' Filled lazily by RecreateNetAdapter with the first wireless adapter; it stays Nothing when
    ''' none exists, and DeviceIP and DeviceMAC then fall back to their zero values.
    ''' </summary>
    Private Shared NetAdapter As Adapter
    Private Shared CurLangFileName As String
    Private Shared mArtikelEtikettParser As ArtikelEtikettParser
    ''' <summary>
    ''' Loaded once in Main before IP, URL, Mandant or VersionCheck are read; the setters of Mandant
    ''' and VersionCheck write through it and save at once.
    ''' </summary>
    Friend Shared Cfg As Configer
    ''' <summary>
    ''' WithEvents so that Scripter_ServerConnectedChanged can bind to its ServerConnectedChanged
    ''' event; it is created from the configured IP.
    ''' </summary>
    Friend Shared WithEvents ServerWatcher As IpReachWatcher
    Friend Shared Scripter As DalvozaScripter

    Friend Shared frmLastSetup As Form
    Friend Shared CsvAdapter As CsvAdapter
    ''' <summary>
    ''' Taken from the login form's resources at the start of LoadForms; FormatButtons copies it
    ''' onto every Button2, so it must be set before the first FormatButtons call.
    ''' </summary>
    Private Shared Button2BackImage As Image

    ''' <summary>
    ''' Sortable year-first timestamp pattern, e.g. 2 seconds past 14:05 renders as "...14:05:02".
    ''' </summary>
    Public Const DATE_FORMAT As String = "yyyy-MM-dd HH:mm:ss"
    ''' <summary>
    ''' Decimal separator of values stored in the database; FormatDecimal converts to and from it.
    ''' </summary>
    Private Const DATABASE_DECIMAL_SEPARATOR As Char = "."c
    ''' <summary>
    ''' Standard "F0" numeric format, i.e. no decimal places; GetMenge and GetOpenMenge therefore
    ''' work on values that have been formatted to whole numbers.
    ''' </summary>
    Public Const DECIMAL_FORMAT As String = "F0"
    ''' <summary>
    ''' Set first thing in Main from the current culture; only the first character of the culture's
    ''' separator string is kept by the Char conversion.
    ''' </summary>
    Private Shared DeviceDecimalSeparator As Char
    ''' <summary>
    ''' Action code passed to SystemParametersInfo by the Manufacturer property.
    ''' </summary>
    Friend Const SPI_GETOEMINFO As Int32 = 258

    Friend Shared EANParser As EAN128_Parser

    ''' <summary>
    ''' Native call into coredll; Manufacturer passes a StringBuilder as pvParam so that the OS can
    ''' write text into it.
    ''' </summary>
    Public Declare Function SystemParametersInfo Lib "coredll.dll" (ByVal uiAction As UInt32, ByVal uiParam As UInt32, ByVal pvParam As StringBuilder, ByVal fWinIni As UInt32) As Integer

    'Statusleiste
    Friend Shared pText, pConnected, pSignal As StatusPanel
    ''' <summary>
    ''' Created in InitializeStatus; WithEvents lets tmrSignalRefresh_Tick handle its Tick.
    ''' </summary>
    Private Shared WithEvents tmrSignalRefresh As Timer

    ' Forms
    Private Shared frmSplash As frmSplash
    Friend Shared frmLogin As frmLogin
    Friend Shared frmMenu As frmMenu
    Friend Shared frmStatus As frmStatus
    Friend Shared frmSetup As frmSetup
    Friend Shared frmStandort As frmStandort
    Friend Shared frmMsgBox As frmMsgBox
    Friend Shared frmBS1 As frmBS1
    Friend Shared frmBS2 As frmBS2
    Friend Shared frmBS3 As frmBS3
    Friend Shared frmBS3a As frmBS3a
    Friend Shared frmBS4 As frmBS4
    Friend Shared frmMenuRE As frmMenuRE
    Friend Shared frmBS5 As frmBS5
    Friend Shared frmBS6 As frmBS6
    Friend Shared frmBS7 As frmBS7
    Friend Shared frmBS8 As frmBS8
    Friend Shared frmBS9 As frmBS9
    Friend Shared frmBS10 As frmBS10
    Friend Shared frmBS11 As frmBS11
    Friend Shared frmBS11a As frmBS11a
    Friend Shared frmBS12 As frmBS12
    Friend Shared frmBS13 As frmBS13
    Friend Shared frmBS14 As frmBS14
    Friend Shared frmBS15 As frmBS15
    Friend Shared frmBS16 As frmBS16
    Friend Shared frmBS17 As frmBS17
    Friend Shared frmBS18 As frmBS18
    Friend Shared frmBS19 As frmBS19
    Friend Shared frmBS20 As frmBS20
    Friend Shared frmBS21 As frmBS21
    Friend Shared frmBS22 As frmBS22
    Friend Shared frmBS23 As frmBS23
    Friend Shared frmBS24 As frmBS24
    Friend Shared frmBS25 As frmBS25
    Friend Shared frmBS26 As frmBS26
    Friend Shared frmBS26a As frmBS26a
    Friend Shared frmBS27 As frmBS27
    Friend Shared frmBS28 As frmBS28
    Friend Shared frmBS29 As frmBS29
    Friend Shared frmBS30 As frmBS30
    Friend Shared frmBS31 As frmBS31
    '

    ' Variablen
    Private Shared sAppPath As String = _
    System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location) & "\"
    ''' <summary>
    ''' Defaults used until the login sets UserName and UserID.
    ''' </summary>
    Private Shared sUserName As String = "Administrator"
    Private Shared sUserID As String = "admin"
    ''' <summary>
    ''' Stored and returned by MinimalSignal only; tmrSignalRefresh_Tick uses its own fixed
    ''' thresholds.
    ''' </summary>
    Private Shared iMinimalSignal As Integer = -100
    '

    'collections
    Friend Shared Logger As New DatabaseLogger
    ''' <summary>
    ''' Shared data store used by the forms; it is created when the class is first touched, before
    ''' Main runs.
    ''' </summary>
    Friend Shared Data As New DtSt
    Private Shared alUserAttributes As New ArrayList
    Friend Shared UserGroups As New ArrayList
    'Status
    Friend Shared Status As New StatusField
    ''' <summary>
    ''' Index 0 is shown while the server is unreachable, index 1 while it is reachable; filled from
    ''' embedded icons in InitializeStatus.
    ''' </summary>
    Private Shared pConnectedIcons(1) As Icon
    ''' <summary>
    ''' Six signal icons ordered from weakest (0) to strongest (5), chosen by tmrSignalRefresh_Tick.
    ''' </summary>
    Friend Shared pSignalIcons(5) As Icon
    '
    Private Shared GermanCulture As New CultureInfo("de-DE")

    ''' <summary>
    ''' Startup order matters. The separator must be known before any FormatDecimal call.
    ''' Configuration must be loaded before IP and URL are read. ML needs its file before any text
    ''' lookup. The splash must exist before LoadForms reports progress on it. All forms must exist
    ''' before the login is shown.
    ''' </summary>
    Friend Shared Sub Main()
        ' Captured once, so a culture change after startup is not picked up by FormatDecimal.
        DeviceDecimalSeparator = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Initialisiere CsvAdapter
        CsvAdapter = New CsvAdapter
        ' CSV text passed to ConvertCSV is split on semicolons.
        CsvAdapter.Delimiter = ";"c
        mArtikelEtikettParser = New ArtikelEtikettParser
        ' Baue Status zusammen
        Status.BackColor = Color.White

        'Configuration laden
        Cfg = New Configer(sAppPath & "Configuration.xml", "General")
        ' Must precede the next two lines, because IP and URL read their values from the loaded
        ' configuration.
        Cfg.Load()
        ' Enabled before InitializeStatus runs, so the connection event handler may fire only once
        ' the status panels exist.
        ServerWatcher = New IpReachWatcher(IP)
        ServerWatcher.Enabled = True
        Scripter = New DalvozaScripter(URL)
        EANParser = New EAN128_Parser()
        '

        'Statusleiste
        InitializeStatus()


        'DiaProject laden
        CurLangFileName = "Dalvoza.Talratix.Language." & Cfg("Language") & ".xml"
        ' Example: with Language "de" this is Dalvoza.Talratix.Language.de.xml in the program
        ' folder. It must be set before any GetTxt call below.
        ML.FileName = sAppPath & CurLangFileName

        'Standart MessageBox styles laden
        DialogBox.FullScreen = True
        DialogBox.ChangeButtonsText(ML.GetTxt("Buttons", "OK", "OK"), ML.GetTxt("Buttons", "Cancel", "Zurück"), ML.GetTxt("Buttons", "Abort", "Abbruch"), ML.GetTxt("Buttons", "Retry", "Wieder"), _
            ML.GetTxt("Buttons", "Ignore", "Ignor."), ML.GetTxt("Buttons", "Yes", "Ja"), ML.GetTxt("Buttons", "No", "Nein"))

        'Keyboard & StartBar verstecken & Taskbar disablen
        DeviceUI.HideStartButton()
        DeviceUI.HideSIPButton()
        DeviceUI.DisableSystemComponents()

        'Splashscreen starten & basics laden
        frmSplash = New frmSplash
        ' The splash texts come from ML, so this relies on ML.FileName having been set above.
        LoadSplashTexts()

        ' Alle Forms laden
        LoadForms()

        ' StatusField-Parents festlegen
        frmLastSetup = frmStatus
        '

        ' Alles geladen ...
        frmSplash.KillSplash()
        ' Shows the login form and moves the status bar into it; the splash has already been
        ' closed.
        ActiveWindow = frmLogin
        ' Called before Application.Run, so the login form is already visible and prepared when
        ' the message loop starts.
        frmLogin.Proceed()
        '
        Application.Run(frmLogin)
    End Sub
    ''' <summary>
    ''' Central form switch; every screen change goes through the setter so that only one form is
    ''' visible and it carries the status bar.
    ''' </summary>
    Friend Shared Property ActiveWindow() As Form
        Get
            Return frmActiveWindow
        End Get

        Set(ByVal Value As Form)
            ' The new form is shown before the old one is hidden, and the status bar moves into
            ' it. Value must not be Nothing. Like on the device, every form fills the screen from its top left.
            Value.StartPosition = FormStartPosition.Manual
            Value.Show()

            ' Hidden again on each switch, because showing a form can bring the device's start
            ' button back.
            DeviceUI.HideStartButton()

            Status.Parent = Value
            Status.BringToFront()
            ' Hiding happens after the new form is up, so the screen never shows the desktop in
            ' between; on the first call there is no previous form.
            If frmActiveWindow IsNot Nothing Then frmActiveWindow.Hide()

            frmActiveWindow = Value
        End Set
    End Property

    Friend Shared ReadOnly Property AppPath() As String
        Get
            Return sAppPath
        End Get
    End Property
    Friend Shared ReadOnly Property IP() As String
        Get
            ' Server address for the IpReachWatcher, read from the Communication section with a
            ' built-in default when the key is absent.
            Return Cfg("IP", "Communication", "192.168.1.51")
        End Get
    End Property

    Friend Shared ReadOnly Property URL() As String
        Get
            ' Endpoint for DalvozaScripter, taken from the Communication section with a built-in
            ' default.
            Return Cfg("Remoting", "Communication", "http://192.168.1.51/remws/remoting.asmx")
        End Get
    End Property

    ''' <summary>
    ''' Defaults to "0" when unset; the setter persists immediately, so every assignment writes the
    ''' configuration file.
    ''' </summary>
    Friend Shared Property Mandant() As String
        Get
            Return Cfg("Mandant", "General", "0")
        End Get
        Set(ByVal Value As String)
            Cfg("Mandant", "General") = Value
            Cfg.Save()
        End Set
    End Property

    Friend Shared Property UserName() As String
        Get
            Return sUserName
        End Get
        Set(ByVal Value As String)
            sUserName = Value
        End Set
    End Property
    Friend Shared Property UserID() As String
        Get
            Return sUserID
        End Get
        Set(ByVal Value As String)
            sUserID = Value
        End Set
    End Property
    ''' <summary>
    ''' The OS writes the OEM text into a 200-character buffer; 199 is passed as its size, keeping
    ''' room for the terminator. Trailing buffer space is not part of the returned string.
    ''' </summary>
    Friend Shared ReadOnly Property Manufacturer() As String
        Get
            Dim sModel As New StringBuilder(200)
            SystemParametersInfo(SPI_GETOEMINFO, 199, sModel, 0)
            Return sModel.ToString
        End Get
    End Property

    Friend Shared ReadOnly Property SerialNumber() As String
        Get
            ' Hardware ID reported by the device helper; it is read on each access and not cached.
            Return DeviceID.MyDevice.ID
        End Get
    End Property

    Friend Shared ReadOnly Property DeviceIP() As String
        Get
            ' A missing wireless adapter leaves NetAdapter as Nothing, and the resulting exception
            ' is caught, so callers always get a string.
            Try
                If NetAdapter Is Nothing Then RecreateNetAdapter()
                DeviceIP = NetAdapter.CurrentIpAddress
            Catch ex As Exception
                DeviceIP = "0.0.0.0"
            End Try
        End Get
    End Property
    Friend Shared ReadOnly Property DeviceMAC() As String
        Get
            Try
                If NetAdapter Is Nothing Then RecreateNetAdapter()
                ' Renders the MAC bytes as dash-separated hex pairs, e.g. bytes 0x00 0x1A 0xFF
                ' become "00-1A-FF".
                DeviceMAC = BitConverter.ToString(NetAdapter.MacAddress, 0, NetAdapter.MacAddress.Length)
            Catch ex As Exception
                DeviceMAC = "00-00-00-00-00-00"
            End Try
        End Get
    End Property
    ''' <summary>
    ''' True only when both login fields hold the same one of the two fixed pairs, compared
    ''' case-insensitively through ToUpper; e.g. "admin"/"Admin" matches.
    ''' </summary>
    Friend Shared ReadOnly Property DummyValues() As Boolean
        Get
            Return (frmLogin.txtUser.Text.ToUpper = "9" And frmLogin.txtPassword.Text.ToUpper = "9") OrElse _
                (frmLogin.txtUser.Text.ToUpper = "ADMIN" And frmLogin.txtPassword.Text.ToUpper = "ADMIN")
        End Get
    End Property
    ''' <summary>
    ''' Plain storage with no range check; the shown code does not use it when choosing signal
    ''' icons.
    ''' </summary>
    Friend Shared Property MinimalSignal() As Integer
        Get
            Return iMinimalSignal
        End Get
        Set(ByVal Value As Integer)
            iMinimalSignal = Value
        End Set
    End Property
    ''' <summary>
    ''' "1" turns the upgrade check in CheckVersion on; any other value makes CheckVersion return
    ''' False immediately.
    ''' </summary>
    Friend Shared Property VersionCheck() As String
        Get
            Return Cfg("VersionCheck", "General", "1")
        End Get
        Set(ByVal Value As String)
            Cfg("VersionCheck", "General") = Value
            Cfg.Save()
        End Set
    End Property
    Friend Shared ReadOnly Property ArtikelEtikettParser() As ArtikelEtikettParser
        Get
            Return mArtikelEtikettParser
        End Get
    End Property

    ''' <summary>
    ''' Parses CSV text into a table. When Table is Nothing a new table is created and handed back
    ''' through the ByRef argument; otherwise rows go into the caller's table. On a parse error the
    ''' user sees a dialog, the cursor is restored, and the result is Nothing, while Table keeps
    ''' whatever it held before.
    ''' </summary>
    Friend Shared Function ConvertCSV(ByVal CsvData As String, Optional ByRef Table As DataTable = Nothing) As DataTable
        pText.Text(-1) = ML.GetTxt("CSV", "Load", "")
        pText.Icon(-1) = IconStorage.GetIcon(Icons.Done, 16)
        ' Aktuellen Cursor sichern (falls später doch mal modaler Dialog) und durch Waitcursor ersetzen
        Dim oldCursor As Cursor = Cursor.Current
        ' The previous cursor is restored on both the success and the failure path below.
        Cursor.Current = Cursors.WaitCursor

        ' Auf jeden Fall zurück, egal was passiert
        Try
            ' Namensliste und Datentabelle aus den Daten holen
            If Table Is Nothing Then
                Table = CsvAdapter.CsvToTable(CsvData)
            Else
                CsvAdapter.CsvToTable(CsvData, Table)
            End If

        Catch ex As Exception
            DialogBox.Show(ex.Message, DialogBox.Styles.Information, ML.GetTxt("CSV", "Error", ""))
            Cursor.Current = oldCursor
            Return Nothing
        End Try
        Cursor.Current = oldCursor

        ' Example: a table with 12 rows shows "12 " followed by the localized "Loaded" text.
        pText.Text(-1) = Table.Rows.Count.ToString.Trim & " " & ML.GetTxt("CSV", "Loaded", "")
        pText.Icon(3) = IconStorage.GetIcon(Icons.Information, 16)
        Return Table
    End Function
    ''' <summary>
    ''' Gives the column at ColumnIndex the width left over by all other columns. Example: client
    ''' width 240, other columns 100 and 50, so the docked column becomes 90. When the others
    ''' already exceed the width, it is set to 0. An index past the last column leaves the list
    ''' untouched.
    ''' </summary>
    Friend Shared Sub DockColumns(ByRef TargetListView As ListView, Optional ByVal ColumnIndex As Int32 = 0)
        If TargetListView.Columns.Count <= ColumnIndex Then Exit Sub

        Dim iWidth As Int32 = TargetListView.ClientSize.Width
        Dim index As Int32 = 0
        For Each col As ColumnHeader In TargetListView.Columns
            If index <> ColumnIndex Then iWidth -= col.Width
            index += 1
        Next

        If iWidth > 0 Then
            TargetListView.Columns(ColumnIndex).Width = iWidth
        Else
            TargetListView.Columns(ColumnIndex).Width = 0
        End If
    End Sub
    ''' <summary>
    ''' Parses with the current culture, so "1,5" passes on a device whose separator is a comma. The
    ''' dialog and the log entry appear only when ShowDialog is True; otherwise a bad value just
    ''' yields False.
    ''' </summary>
    Friend Shared Function NumericCheck(ByVal Text As String, ByVal ShowDialog As Boolean, ByVal ProcessId As ProcessId) As Boolean
        Try
            Decimal.Parse(Text)
            ' Alles ok
            Return True
        Catch ex As Exception
            If ShowDialog Then
                DialogBox.Show(ML.GetTxt("Errors", "NotDecimal", ""), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption", ""))
                Logger.Log(LogType.Error, ProcessId, String.Format("{0} [Menge={1}]", ML.GetTxt("Errors", "NotDecimal", ""), Text))
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds one fixed-width text row. Each item is cut to its width and padded with spaces on the
    ''' right, or on the left where AllignRight is True, and columns are joined by single spaces.
    ''' Example: widths {3,4}, items {"abcd","x"}, alignment {False,True} give "abc" + " " + "   x"
    ''' = "abc    x". Widths must have at least as many entries as Items.
    ''' </summary>
    Friend Shared Function PaddSpaces(ByVal Widths() As Int32, ByVal Items() As String, Optional ByVal AllignRight() As Boolean = Nothing)
        Dim sb As New StringBuilder

        For i As Int32 = 0 To Items.Length - 1
            ' VB Left cuts to at most Widths(i) characters, so an over-long item never widens its
            ' column.
            Dim sTemp As String = Left(Items(i), Widths(i))
            If AllignRight Is Nothing OrElse Not AllignRight(i) Then
                ' Linksbündig
                sb.Append(sTemp)
                If sTemp.Length <> Widths(i) Then
                    For i2 As Int32 = 0 To Widths(i) - sTemp.Length - 1
                        sb.Append(" ")
                    Next
                End If
            Else
                ' Rechtsbündig
                If sTemp.Length <> Widths(i) Then
                    For i2 As Int32 = 0 To Widths(i) - sTemp.Length - 1
                        sb.Append(" ")
                    Next
                End If
                sb.Append(sTemp)
            End If
            sb.Append(" ")
        Next
        ' Drops the separator space appended after the last column.
        If sb.Length > 0 Then sb.Remove(sb.Length - 1, 1)
        Return sb.ToString
    End Function



    ''' <summary>
    ''' With OnDevice, both "." and "," are mapped to the device separator, parsed, and formatted
    ''' with NumberFormat. Example: "1234.00" gives "1234" with F0. Without OnDevice, the string is
    ''' only normalised to the database separator: "12,5" becomes "12.5". Empty or Nothing input is
    ''' treated as "0". Input with thousands separators is read as if they were decimal points.
    ''' </summary>
    Friend Shared Function FormatDecimal(ByVal DecimalString As String, Optional ByVal OnDevice As Boolean = True, Optional ByVal NumberFormat As String = DECIMAL_FORMAT) As String
        If String.IsNullOrEmpty(DecimalString) Then DecimalString = "0"
        If OnDevice Then
            Return String.Format("{0:" & NumberFormat & "}", Decimal.Parse(DecimalString _
                .Replace(DATABASE_DECIMAL_SEPARATOR, DeviceDecimalSeparator).Replace(","c, DeviceDecimalSeparator)))
        Else
            Return DecimalString _
                .Replace("."c, DATABASE_DECIMAL_SEPARATOR).Replace(","c, DATABASE_DECIMAL_SEPARATOR)
        End If
    End Function
    ''' <summary>
    ''' Two lowercase hex digits per byte; e.g. {0x0A, 0xFF} gives "0aff", and an empty array gives
    ''' "".
    ''' </summary>
    Friend Shared Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim sb As New System.Text.StringBuilder(arrInput.Length)
        For i As Int32 = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLower
    End Function
    ''' <summary>
    ''' Reads the string two hex characters at a time; e.g. "0aFF" gives {0x0A, 0xFF}. For an
    ''' even-length input of n characters the array holds n/2 bytes. A non-hex pair makes
    ''' Convert.ToInt32 throw.
    ''' </summary>
    Friend Shared Function StringToByteArray(ByVal strInput As String) As Byte()
        Dim sCache As String
        Dim idx1 As Integer = 0
        Dim idx2 As Integer = 0
        Dim barrDaten((strInput.Length / 2) - 1) As Byte
        Dim bValue As Int64

        While strInput.Length > idx1 + 1
            sCache = strInput.Substring(idx1, 2)
            bValue = Convert.ToInt32(sCache, 16)

            barrDaten(idx2) = Convert.ToByte(bValue)

            idx1 = idx1 + 2
            idx2 = idx2 + 1
        End While

        Return barrDaten
    End Function
    ''' <summary>
    ''' All texts come from the ML section named MLName: the title, two message lines and three
    ''' button captions. Args and the button to focus are passed through, and the form's ShowDialog
    ''' result is returned unchanged.
    ''' </summary>
    Friend Shared Function ShowStandardMessageBox(ByVal MLName As String, ByVal FocusedButton As Int32, ByVal ParamArray Args As String()) As Int32
        Return frmMsgBox.ShowDialog(ML.GetTxt(MLName, "Title", ""), ML.GetTxt(MLName, "Message1", ""), ML.GetTxt(MLName, "Message2", ""), _
            ML.GetTxt(MLName, "Button1", ""), ML.GetTxt(MLName, "Button2", ""), ML.GetTxt(MLName, "Button3", ""), FocusedButton, Args)
    End Function
    ''' <summary>
    ''' Starts another executable with the literal argument "cmdLine". With the wait flag set, the
    ''' call blocks until that process ends.
    ''' </summary>
    Friend Shared Sub RunProgram(ByVal sExeName As String, ByVal bWaitForExecutionToFinish As Boolean)
        ' Starte Filterprogramm
        If bWaitForExecutionToFinish Then
            Process.CreateProcWait(sExeName, "cmdLine", Nothing)
        Else
            Process.CreateProc(sExeName, "cmdLine", Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when an upgrade was started and this program is shutting down. A config
    ''' read error, a reply that does not split into exactly seven fields, or a matching version all
    ''' give False.
    ''' </summary>
    Friend Shared Function CheckVersion() As Boolean
        ' Das eigene Programm soll geschlossen und das der neueren Version gestartet werden
        If VersionCheck <> "1" Then Return False

        Dim version As String
        Dim arParam(2) As String
        Dim res As String = ""

        ' The loader folder sits next to the program folder. Example: a program in \Program
        ' Files\App looks in \Program Files\BrasaVio\.
        Dim path As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location)
        ' Cuts off the last folder of the program path and appends the loader folder.
        path = path.Substring(0, path.LastIndexOf(System.IO.Path.DirectorySeparatorChar)) & "\BrasaVio\"

        ' Aktuelle Version auslesen
        Dim loaderCfg As Configer
        Try
            loaderCfg = New Configer(path & "BrasaVio.Configuration.xml")
            loaderCfg.Load()
            ' The installed version is read from the loader's configuration, with "1.0" when the
            ' key is missing.
            version = loaderCfg("Version", "CommunicationProd", "1.0")
        Catch ex As Exception
            DialogBox.Show("Fehler bei Versionsabgleich: " & ex.Message, DialogBox.Styles.Information, "Fehler")
            Return False
        End Try

        ' Version selbst checken
        ' Version | Clientversion | Softwarekey | Preisverbindliches | Clientsoftware | | DLS
        arParam(0) = version
        arParam(1) = DeviceMAC
        '
        res = Scripter.ExecuteScriptRaw("BRASAVIO_GET_VERSION", "||" & version & "|" & DeviceMAC, True)
        ' The reply is pipe-separated; only the first field, the expected version, is compared
        ' here.
        Dim versions() As String = res.Split("|"c)
        If versions.Length <> 7 Then Return False
        Dim newVersion As String = versions(0)
        ' Any difference counts as an upgrade, including an older version on the server, because
        ' the strings are compared for equality only.
        If version <> newVersion Then
            ' Upgrade!    
            DeviceUI.EnableSystemComponents()

            ' Starte Nachfolgeprogramm
            RunProgram(path & "BrasaVio.exe", False)
            ' The loader is started without waiting, then this application exits. The system
            ' components are re-enabled first, so the shell works if the loader needs it.
            Application.Exit()

            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Up and Down step the list selection by one and scroll it into view. The key is marked
    ''' handled even at the first or last item, so the list's own key handling never runs for these
    ''' keys.
    ''' </summary>
    Friend Shared Sub SelectPosition(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal List As OpenNETCF.Windows.Forms.SmartList)
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Up
                e.Handled = True
                If List.SelectedIndex > 0 Then
                    List.SelectedIndex -= 1
                    List.EnsureVisible(List.SelectedIndex)
                End If
            Case System.Windows.Forms.Keys.Down
                e.Handled = True
                If List.SelectedIndex < List.Items.Count - 1 Then
                    List.SelectedIndex += 1
                    List.EnsureVisible(List.SelectedIndex)
                End If
        End Select
    End Sub
    Friend Shared Function GetMenge(ByVal Menge As String) As Decimal

        ' Normalises the separator and rounds away the decimals through F0, then parses the result
        ' back; the value is therefore always a whole number.
        Return Decimal.Parse(FormatDecimal(Menge, True, DECIMAL_FORMAT))
    End Function

    ''' <summary>
    ''' Open quantity is target minus actual, each normalised the same way as in GetMenge. Example:
    ''' "10.000" and "3" give 7; an actual above the target gives a negative result.
    ''' </summary>
    Friend Shared Function GetOpenMenge(ByVal SollMenge As String, ByVal IstMenge As String) As Decimal
        Dim SMenge As Decimal = Decimal.Parse(FormatDecimal(SollMenge, True, DECIMAL_FORMAT))
        Dim IMenge As Decimal = Decimal.Parse(FormatDecimal(IstMenge, True, DECIMAL_FORMAT))
        Return Decimal.Subtract(SMenge, IMenge)
    End Function

    Friend Shared Function ReplaceAmpersand(ByVal Text As String) As String
        ' Doubles each ampersand, e.g. "A&B" becomes "A&&B", so a control shows the ampersand
        ' itself instead of treating it as a mnemonic marker.
        Return Text.Replace("&", "&&")
    End Function

    Private Shared Sub Scripter_ServerConnectedChanged(ByVal sender As Object, ByVal e As ServerConnectedChangedEventArgs) Handles ServerWatcher.ServerConnectedChanged
        ' IIf picks icon 1 for connected and icon 0 for disconnected.
        pConnected.Icon(-1) = pConnectedIcons(IIf(e.Connected, 1, 0))
    End Sub
    ''' <summary>
    ''' The timer is stopped while the adapters are queried, so a slow query cannot overlap the next
    ''' tick; it is restarted at the end on every path.
    ''' </summary>
    Private Shared Sub tmrSignalRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSignalRefresh.Tick
        tmrSignalRefresh.Enabled = False
        Try
            Dim Adapters As AdapterCollection = Networking.GetAdapters
            If Adapters.Count > 0 Then
                For i As Int32 = 0 To Adapters.Count - 1
                    If Adapters.Item(i).IsWireless Then
                        ' Only the first wireless adapter is rated. Thresholds in steps of 10 dB:
                        ' -65 dB gives icon 4, -95 dB gives icon 1, and anything below -100 dB
                        ' gives icon 0.
                        Dim iSignal As Int32 = Adapters.Item(i).SignalStrengthInDecibels


                        If iSignal >= -60 Then
                            pSignal.Icon(-1) = pSignalIcons(5)
                        ElseIf iSignal >= -70 Then
                            pSignal.Icon(-1) = pSignalIcons(4)
                        ElseIf iSignal >= -80 Then
                            pSignal.Icon(-1) = pSignalIcons(3)
                        ElseIf iSignal >= -90 Then
                            pSignal.Icon(-1) = pSignalIcons(2)
                        ElseIf iSignal >= -100 Then
                            pSignal.Icon(-1) = pSignalIcons(1)
                        Else
                            pSignal.Icon(-1) = pSignalIcons(0)
                        End If

                        ' Leaves the Try right after the first wireless adapter, skipping the
                        ' fallback below.
                        Exit Try
                    End If
                Next
            End If
            ' Reached only when no wireless adapter exists, which resets the icon to the weakest
            ' one.
            pSignal.Icon(-1) = pSignalIcons(0)
        Catch ex As Exception
            pSignal.Icon(-1) = pSignalIcons(0)
        End Try
        tmrSignalRefresh.Enabled = True
    End Sub

    ''' <summary>
    ''' Attached to every Button2 by FormatButtons. After the button paints, each corner pixel is
    ''' covered in the back colour and a short diagonal is drawn in the border colour, which makes
    ''' the corners look rounded. Example: for a width of 80 the top-right diagonal runs from (79,0)
    ''' to (78,1).
    ''' </summary>
    Friend Shared Sub Button2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Rahmen klauen und von allen Seiten je eine Pixelreihe ab paddeln
        Dim btn As OpenNETCF.Windows.Forms.Button2 = CType(sender, OpenNETCF.Windows.Forms.Button2)
        Using borderPen As New Pen(btn.BorderColor), backPen As New Pen(btn.BackColor)
            ' Ecke oben/links
            e.Graphics.DrawLine(borderPen, 0, 0, 1, 1)
            e.Graphics.DrawLine(backPen, 0, 0, 0, 1)
            e.Graphics.DrawLine(backPen, 0, 0, 1, 0)
            ' Ecke oben/rechts
            e.Graphics.DrawLine(borderPen, btn.Width - 1, 0, btn.Width - 1 - 1, 1)
            e.Graphics.DrawLine(backPen, btn.Width - 1, 0, btn.Width - 1, 1)
            e.Graphics.DrawLine(backPen, btn.Width - 1, 0, btn.Width - 1 - 1, 0)
            ' Ecke unten/rechts 
            e.Graphics.DrawLine(borderPen, btn.Width - 1, btn.Height - 1, btn.Width - 1 - 1, btn.Height - 1 - 1)
            e.Graphics.DrawLine(backPen, btn.Width - 1, btn.Height - 1, btn.Width - 1, btn.Height - 1 - 1)
            e.Graphics.DrawLine(backPen, btn.Width - 1, btn.Height - 1, btn.Width - 1 - 1, btn.Height - 1)
            ' Ecke unten/Links 
            e.Graphics.DrawLine(borderPen, 0, btn.Height - 1, 1, btn.Height - 1 - 1)
            e.Graphics.DrawLine(backPen, 0, btn.Height - 1, 0, btn.Height - 1 - 1)
            e.Graphics.DrawLine(backPen, 0, btn.Height - 1, 1, btn.Height - 1)
        End Using
    End Sub

    ''' <summary>
    ''' Keeps the first wireless adapter found. With no wireless adapter, NetAdapter keeps its
    ''' previous value.
    ''' </summary>
    Private Shared Sub RecreateNetAdapter()
        Dim adapters As AdapterCollection = OpenNETCF.Net.Networking.GetAdapters
        If adapters.Count > 0 Then
            ' Mit einer wlan-Verbindung arbeiten
            For i As Int32 = 0 To adapters.Count - 1
                If adapters.Item(i).IsWireless Then
                    NetAdapter = adapters.Item(i)
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Must run before any form is shown. The panels are added to the shared status bar in a fixed
    ''' order: text, connection, then signal.
    ''' </summary>
    Private Shared Sub InitializeStatus()
        ' Panels erstellen
        pText = New StatusPanel(StatusPanelType.TextAndIcon, "Text")
        pConnected = New StatusPanel(StatusPanelType.Icon, "Connected")
        pSignal = New StatusPanel(StatusPanelType.Icon, "Signal")

        With pText
            .Width = 100
            .Alligning = True
        End With

        ' Panels auffüllen
        ' Hinzufügen
        With Status.Panels
            .Add(pText)
            .Add(pConnected)
            .Add(pSignal)
        End With

        ' verbindungsstatus
        Dim a As [Assembly] = [Assembly].GetExecutingAssembly()
        Dim fnames() As String = {"Dalvoza_16_black.ico", "Dalvoza_16.ico"}
        ' The order of names fixes the meaning of the indices: 0 is disconnected, 1 is connected.
        RetrieveIcons(pConnectedIcons, fnames)


        ' The names run from weakest to strongest, matching the indices used by
        ' tmrSignalRefresh_Tick.
        fnames = {"Signal0.ico", "Signal1.ico", "Signal2.ico", "Signal3.ico", "Signal4.ico", "Signal5.ico"}

        RetrieveIcons(pSignalIcons, fnames)
        ' Starts in the disconnected state until the watcher reports otherwise.
        pConnected.Icon(-1) = pConnectedIcons(0)

        tmrSignalRefresh = New Timer
        With tmrSignalRefresh
            ' The signal icon is refreshed once per second.
            .Interval = 1000
            .Enabled = True
        End With
    End Sub

    Private Shared Sub RetrieveIcons(ByRef IconsField() As Icon, ByVal FileNames() As String)
        Dim index As Int32 = 0
        Dim a As [Assembly] = [Assembly].GetExecutingAssembly()
        For Each fname As String In FileNames
            Using IconStream As IO.Stream = a.GetManifestResourceStream(a.GetName().Name & "." & fname)
                IconsField(index) = New Icon(IconStream)
            End Using
            index += 1
        Next
    End Sub
    ''' <summary>
    ''' Values above the maximum are clamped down, and negative values jump to the minimum. Example:
    ''' 120 on a 0–100 bar shows 100. The shell buttons are hidden again on every call, because
    ''' showing the splash can bring them back.
    ''' </summary>
    Private Shared Sub SplashProgressbarValue(ByVal value As Integer, ByVal DispText As String)
        DeviceUI.HideStartButton()
        DeviceUI.HideSIPButton()
        frmSplash.Show()

        If value > frmSplash.ProgressBar.Maximum Then
            value = frmSplash.ProgressBar.Maximum
        End If
        If value < 0 Then
            value = frmSplash.ProgressBar.Minimum
        End If
        frmSplash.ProgressBar.Value = value
        frmSplash.lblActivity.Text = " " & DispText
        frmSplash.Refresh()
        frmSplash.Refresh()
    End Sub
    Private Shared Sub LoadForms()
        ' The shared button background is read from the login form's resources before the first
        ' FormatButtons call below.
        Dim resources As New ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Button2BackImage = CType(resources.GetObject("btnLogin.BackgroundImage"), Image)

        Dim steps, iStep As Integer
        Dim prozentStep As Double
        ' One step per form plus the final text step; the last call uses step 42, so CInt(42 * 100
        ' / 42) ends the bar at 100, and step 1 shows CInt(2.38) = 2.
        steps = 42
        iStep = 1
        prozentStep = 100 / steps

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "Login", ""))
        frmLogin = New frmLogin()
        FormatButtons(frmLogin)
        ' Login captions are set here directly, because the login form is not part of the list
        ' that LoadOtherTexts registers with ML.
        LoadLoginTexts()
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "Menu", ""))
        frmMenu = New frmMenu
        FormatButtons(frmMenu)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "Konf", ""))
        frmStatus = New frmStatus
        FormatButtons(frmStatus)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "Konf", ""))
        frmSetup = New frmSetup
        FormatButtons(frmSetup)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "Konf", ""))
        frmStandort = New frmStandort
        FormatButtons(frmStandort)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "Konf", ""))
        frmMsgBox = New frmMsgBox
        FormatButtons(frmMsgBox)
        iStep += 1

        'BS

        ' -- Wareneingang
        ' -- -- Eingang Lieferung
        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "EL", ""))
        frmBS1 = New frmBS1()
        FormatButtons(frmBS1)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "EL", ""))
        frmBS2 = New frmBS2()
        FormatButtons(frmBS2)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "EL", ""))
        frmBS3 = New frmBS3()
        FormatButtons(frmBS3)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "EL", ""))
        frmBS3a = New frmBS3a()
        FormatButtons(frmBS3a)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "EL", ""))
        frmBS4 = New frmBS4()
        FormatButtons(frmBS4)
        iStep += 1

        ' -- -- Rücknahme
        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS5 = New frmBS5()
        FormatButtons(frmBS5)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS6 = New frmBS6()
        FormatButtons(frmBS6)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS7 = New frmBS7()
        FormatButtons(frmBS7)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS8 = New frmBS8()
        FormatButtons(frmBS8)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS9 = New frmBS9()
        FormatButtons(frmBS9)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS10 = New frmBS10()
        FormatButtons(frmBS10)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS11 = New frmBS11()
        FormatButtons(frmBS11)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS11a = New frmBS11a()
        FormatButtons(frmBS11a)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS12 = New frmBS12()
        FormatButtons(frmBS12)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS13 = New frmBS13()
        FormatButtons(frmBS13)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS14 = New frmBS14()
        FormatButtons(frmBS14)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmBS31 = New frmBS31()
        FormatButtons(frmBS31)
        iStep += 1

        ' -- KOmmisionierung
        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "RE", ""))
        frmMenuRE = New frmMenuRE()
        FormatButtons(frmMenuRE)
        iStep += 1

        ' -- -- Kommissionier            
        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KO", ""))
        frmBS15 = New frmBS15()
        FormatButtons(frmBS15)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KO", ""))
        frmBS16 = New frmBS16()
        FormatButtons(frmBS16)
        iStep += 1

        ' -- -- Kommissionier Fremdware
        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KO", ""))
        frmBS17 = New frmBS17()
        FormatButtons(frmBS17)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KOF", ""))
        frmBS18 = New frmBS18()
        FormatButtons(frmBS18)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KOF", ""))
        frmBS19 = New frmBS19()
        FormatButtons(frmBS19)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KOF", ""))
        frmBS20 = New frmBS20()
        FormatButtons(frmBS20)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KOF", ""))
        frmBS21 = New frmBS21()
        FormatButtons(frmBS21)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KOF", ""))
        frmBS22 = New frmBS22()
        FormatButtons(frmBS22)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "KOF", ""))
        frmBS23 = New frmBS23()
        FormatButtons(frmBS23)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "VE", ""))
        frmBS24 = New frmBS24()
        FormatButtons(frmBS24)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "VE", ""))
        frmBS25 = New frmBS25()
        FormatButtons(frmBS25)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "VE", ""))
        frmBS26 = New frmBS26()
        FormatButtons(frmBS26)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "VE", ""))
        frmBS26a = New frmBS26a()
        FormatButtons(frmBS26a)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "VE", ""))
        frmBS27 = New frmBS27()
        FormatButtons(frmBS27)
        iStep += 1

        ' -- Inventur
        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "IV", ""))
        frmBS28 = New frmBS28()
        FormatButtons(frmBS28)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "IV", ""))
        frmBS29 = New frmBS29()
        FormatButtons(frmBS29)
        iStep += 1

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "IV", ""))
        frmBS30 = New frmBS30()
        FormatButtons(frmBS30)
        iStep += 1

        '

        SplashProgressbarValue(CInt(iStep * prozentStep), ML.GetTxt("frmSplash", "ML", ""))

        ' Runs only after every form exists, because it registers the form instances with ML.
        LoadOtherTexts()
        iStep += 1
    End Sub
    ''' <summary>
    ''' Styles every Button2 on the control and recurses into containers. The recursion does not
    ''' descend into a Button2's own children. Each styled button also gets Button2_Paint, so
    ''' calling this twice on the same form attaches the handler twice.
    ''' </summary>
    Private Shared Sub FormatButtons(ByRef Control As System.Windows.Forms.Control)
        For Each Ctrl As Control In Control.Controls
            If TypeOf Ctrl Is OpenNETCF.Windows.Forms.Button2 Then
                Dim btn As OpenNETCF.Windows.Forms.Button2 = DirectCast(Ctrl, OpenNETCF.Windows.Forms.Button2)
                btn.ActiveForeColor = Color.Red
                btn.BackColor = Color.FromArgb(&HE1, &HE1, &HD2)
                btn.BackgroundImage = Button2BackImage
                btn.BorderColor = Color.Blue
                btn.DisabledBackColor = Color.FromArgb(&HE1, &HE1, &HD2)
                ' Abgerundete Ecken
                AddHandler btn.Paint, AddressOf Button2_Paint
                btn = Nothing
            ElseIf Ctrl.Controls.Count > 0 Then
                FormatButtons(Ctrl)
            End If
        Next
    End Sub
    Private Shared Sub LoadSplashTexts()
        frmSplash.Text = ML.GetTxt("frmSplash", "Text", "")
        frmSplash.lblVer.Text = ML.GetTxt("frmSplash", "lblVer", "")
        frmSplash.lblAd.Text = ML.GetTxt("frmSplash", "lblAd", "")
    End Sub
    Private Shared Sub LoadLoginTexts()
        frmLogin.Text = ML.GetTxt("frmLogin", "Text", "")
        frmLogin.lblUser.Text = ML.GetTxt("frmLogin", "lblUser", "")
        frmLogin.lblPassword.Text = ML.GetTxt("frmLogin", "lblPassword", "")
        frmLogin.btnLogin.Text = ML.GetTxt("frmLogin", "btnLogin", "")
        frmLogin.btnExit.Text = ML.GetTxt("frmLogin", "btnExit", "")
    End Sub
    Private Shared Sub LoadOtherTexts()
        ' Clears the registered list first, so calling this again does not register the forms
        ' twice.
        ML.alForms.Clear()

        ML.AddForm(frmMenu, False)
        ML.AddForm(frmStandort, False)

        ' BS's
        ' WE
        ' EL
        ML.AddForm(frmBS1, False)
        ML.AddForm(frmBS2, False)
        ML.AddForm(frmBS3, False)
        ML.AddForm(frmBS3a, False)
        ML.AddForm(frmBS4, False)
        ' RE
        ML.AddForm(frmBS5, False)
        ML.AddForm(frmBS6, False)
        ML.AddForm(frmBS7, False)
        ML.AddForm(frmBS8, False)
        ML.AddForm(frmBS9, False)
        ML.AddForm(frmBS10, False)
        ML.AddForm(frmBS11, False)
        ML.AddForm(frmBS11a, False)
        ML.AddForm(frmBS12, False)
        ML.AddForm(frmBS13, False)
        ML.AddForm(frmBS14, False)
        ML.AddForm(frmMenuRE, False)
        ML.AddForm(frmBS15, False)
        ML.AddForm(frmBS16, False)
        ML.AddForm(frmBS17, False)
        ML.AddForm(frmBS18, False)
        ML.AddForm(frmBS19, False)
        ML.AddForm(frmBS20, False)
        ML.AddForm(frmBS21, False)
        ML.AddForm(frmBS22, False)
        ML.AddForm(frmBS23, False)
        ML.AddForm(frmBS24, False)
        ML.AddForm(frmBS25, False)
        ML.AddForm(frmBS26, False)
        ML.AddForm(frmBS26a, False)
        ML.AddForm(frmBS27, False)
        ML.AddForm(frmBS28, False)
        ML.AddForm(frmBS29, False)
        ML.AddForm(frmBS30, False)
        ML.AddForm(frmBS31, False)
        '

        ' Sprachen laden
        ML.SwitchLanguage()

        ' Window titles come from a section named after each form's Name, with the key "Text".
        LoadCaptions(ML.alForms)
    End Sub
    ''' <summary>
    ''' Sets the texts of the chosen control kinds from section, using each control's Name as the
    ''' key. It recurses into every control that has children, so nested labels and buttons are
    ''' covered too. The title is set only when frm is a Form.
    ''' </summary>
    Friend Shared Sub FormatForm(ByRef frm As Control, ByVal section As String, ByVal lbl As Boolean, ByVal btn As Boolean, ByVal grb As Boolean, ByVal ckb As Boolean)
        If TypeOf frm Is Form Then
            frm.Text = ML.GetTxt(section, "Text", "")
        End If
        For Each Ctrl As Control In frm.Controls
            If (lbl AndAlso TypeOf Ctrl Is Label) OrElse _
                (btn AndAlso TypeOf Ctrl Is OpenNETCF.Windows.Forms.Button2) OrElse _
                (grb AndAlso TypeOf Ctrl Is OpenNETCF.Windows.Forms.GroupBox) OrElse _
                (ckb AndAlso TypeOf Ctrl Is CheckBox) Then
                Ctrl.Text = ML.GetTxt(section, Ctrl.Name, "")
            End If
            If Ctrl.Controls IsNot Nothing AndAlso Ctrl.Controls.Count > 0 Then
                FormatForm(Ctrl, section, lbl, btn, grb, ckb)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Every item of the list must be a Form, because the loop casts each entry to Form.
    ''' </summary>
    Friend Shared Sub LoadCaptions(ByVal frms As ArrayList)
        For Each frm As Form In frms
            frm.Text = ML.GetTxt(frm.Name, "Text", "")
        Next
    End Sub
End Class
