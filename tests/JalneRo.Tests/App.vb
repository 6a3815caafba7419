' Test harness: starts the server stand-in in this process and the program as MAIN.Main starts
' it, on its own UI thread, then drives the program's forms from the test thread.
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports JalneRo

Public Module App
    ''' <summary>The server's port: TEST_SERVER_PORT, else 8181.</summary>
    Public ReadOnly Port As Integer = CInt(If(Environment.GetEnvironmentVariable("TEST_SERVER_PORT"), "8181"))
    Private UiThread As Thread

    ''' <summary>Starts server and program once; later calls return at once.</summary>
    Public Sub Start()
        If UiThread IsNot Nothing Then Return
        Dim dir As String = Path.GetDirectoryName(GetType(App).Assembly.Location) & Path.DirectorySeparatorChar
        DalvozaServer.Server.Start(Port, Path.Combine(dir, "ServerData.xml"))
        Dim cfg As String = Path.Combine(dir, "Configuration.xml")
        File.WriteAllText(cfg, Text.RegularExpressions.Regex.Replace(File.ReadAllText(cfg), "127\.0\.0\.1:\d+", "127.0.0.1:" & Port))
        ' The loader's folder beside the program folder, as start.sh lays it out.
        Dim loader As String = Path.Combine(Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar)), "BrasaVio")
        Directory.CreateDirectory(loader)
        File.Copy(Path.Combine(dir, "BrasaVio.Configuration.xml"), Path.Combine(loader, "BrasaVio.Configuration.xml"), True)
        UiThread = New Thread(AddressOf MAIN.Main)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        ' The UI thread is to run MAIN's shared set-up: the status bar belongs to the thread that makes it.
        WaitFor(Function() Application.OpenForms.Count > 0)
        WaitFor(Function() MAIN.frmLogin IsNot Nothing AndAlso MAIN.frmLogin.IsHandleCreated AndAlso MAIN.ActiveWindow Is MAIN.frmLogin)
        WaitFor(Function() MAIN.ServerWatcher.ServerConnected)
    End Sub

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > until Then Throw New TimeoutException("condition not met in time")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Runs on the program's UI thread and waits for the end.</summary>
    Public Sub Ui(ByVal action As Action)
        MAIN.frmLogin.Invoke(action)
    End Sub

    Public Function Ui(Of T)(ByVal func As Func(Of T)) As T
        Return CType(MAIN.frmLogin.Invoke(func), T)
    End Function

    ''' <summary>
    ''' Runs an action that opens dialogs on the UI thread, answering each dialog in turn with the
    ''' button captioned as given, and returns the dialogs' texts.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray buttons As String()) As List(Of String)
        Dim texts As New List(Of String)
        Dim shown As New List(Of Form)
        Dim pending As IAsyncResult = MAIN.frmLogin.BeginInvoke(action)
        For Each caption As String In buttons
            Dim dialog As Form = Nothing
            WaitFor(Function()
                        dialog = Ui(Function() OpenDialog())
                        Return dialog IsNot Nothing AndAlso Not shown.Contains(dialog)
                    End Function)
            texts.Add(Ui(Function() DialogText(dialog)))
            Ui(Sub() Click(Find(dialog, caption)))
            WaitFor(Function() Not Ui(Function() dialog.Visible))
            shown.Add(dialog)
            If dialog Is MAIN.frmMsgBox Then shown.Clear()
        Next
        MAIN.frmLogin.EndInvoke(pending)
        Return texts
    End Function

    ''' <summary>The text of the one dialog an action opens, its wrapped lines joined, answered with the button.</summary>
    Public Function Said(ByVal action As Action, Optional ByVal button As String = "OK") As String
        Return Answering(action, button)(0).Replace(vbCrLf, " ")
    End Function

    ''' <summary>
    ''' The caption of the button that holds the focus once the one dialog an action opens is shown,
    ''' as Enter would press it; the dialog is then answered with the button captioned as given.
    ''' </summary>
    Public Function FocusedAnswer(ByVal action As Action, ByVal button As String) As String
        Dim pending As IAsyncResult = MAIN.frmLogin.BeginInvoke(action)
        Dim dialog As Form = Nothing
        WaitFor(Function()
                    dialog = Ui(Function() OpenDialog())
                    Return dialog IsNot Nothing
                End Function)
        Thread.Sleep(300)
        Dim caption As String = Ui(Function() If(dialog.ActiveControl IsNot Nothing AndAlso dialog.ActiveControl.Focused, dialog.ActiveControl.Text, ""))
        Ui(Sub() Click(Find(dialog, button)))
        MAIN.frmLogin.EndInvoke(pending)
        Return caption
    End Function

    ''' <summary>Tells, once the window manager has activated the shown form, whether the control holds the focus.</summary>
    Public Function HoldsFocus(ByVal control As Control) As Boolean
        Thread.Sleep(300)
        Return Ui(Function() control.Focused)
    End Function

    ''' <summary>The modal dialog that is open: DialogBox's form or frmMsgBox.</summary>
    Private Function OpenDialog() As Form
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>The prompt a dialog shows: DialogBox draws it, frmMsgBox has labels.</summary>
    Private Function DialogText(ByVal dialog As Form) As String
        If dialog Is MAIN.frmMsgBox Then
            Return String.Join(" ", (From c As Control In dialog.Controls.Cast(Of Control)().SelectMany(Function(p) p.Controls.Cast(Of Control)().Concat({p}))
                                     Where TypeOf c Is Label AndAlso c.Visible Select c.Text).ToArray())
        End If
        Dim dialogBox As Type = GetType(DalleTro.Windows.Forms.DialogBox)
        Dim area As Object = dialogBox.GetField("areaP", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return CStr(area.GetType().GetProperty("Text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(area, Nothing))
    End Function

    ''' <summary>The visible control with this caption, searched through all containers.</summary>
    Public Function Find(ByVal parent As Control, ByVal caption As String) As Control
        For Each c As Control In parent.Controls
            If c.Visible AndAlso c.Text = caption Then Return c
            Dim inner As Control = Find(c, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks a control as the user's tap does.</summary>
    Public Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Types a text into a field and presses Enter, as the scanner does.</summary>
    Public Sub Scan(ByVal field As Control, ByVal text As String)
        field.Text = text
        Raise(field, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    Private Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        Dim m As MethodInfo = GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            m.Invoke(control, New Object() {e})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Logs in from the login form, going through the site choice to the menu.</summary>
    Public Sub Login(ByVal user As String, ByVal password As String)
        Start()
        Ui(Sub() MAIN.frmLogin.Proceed())
        Ui(Sub()
               MAIN.frmLogin.txtUser.Text = user
               MAIN.frmLogin.txtPassword.Text = password
               Click(MAIN.frmLogin.btnLogin)
           End Sub)
        If MAIN.ActiveWindow Is MAIN.frmStandort Then
            Ui(Sub()
                   MAIN.frmStandort.cbxStandort.SelectedIndex = 0
                   Click(MAIN.frmStandort.btnNextML)
               End Sub)
        End If
    End Sub

    ''' <summary>The server's rows of a table that match the column/value pairs.</summary>
    Public Function ServerRows(ByVal table As String, ByVal ParamArray columnValues As String()) As List(Of DataRow)
        SyncLock DalvozaServer.Store.Data
            Return DalvozaServer.Store.Rows(table, columnValues)
        End SyncLock
    End Function
End Module

''' <summary>
''' Starts the program before the first app test is compiled: Mono's compiler runs MAIN's shared
''' set-up on the thread that compiles a method reading MAIN's fields.
''' </summary>
<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppStart)
End Class

Public Class AppStart
    Public Sub New()
        App.Start()
    End Sub
End Class
