Option Explicit On
Imports System.Threading

''' <summary>
''' Pings the server in the background and reports reachability changes on the UI thread through a
''' Windows.Forms timer.
''' </summary>
Public Class IpReachWatcher

  ' Status des Servers (Variable speichert letztes bekanntes Ergebnis. Event soll nur bei Statusänderung ausgelöst werden)
  Private bServerConnected As Boolean = False
  ' Single Variables come and gone 
  Private bFreshConnected As Boolean = False

  ' Flag, ob ein Ping gerade läuft
  Private bPinging As Boolean = False
  Private bEnabled As Boolean = False
  Private sIP As String = "127.0.0.1"
  Private bFirstPing As Boolean = True

  ' Timerobjekte zum Abfragen der Servers via Ping
  Private WithEvents tmrPing As Threading.Timer
  ''' <summary>
  ''' It ticks on the UI thread, so ServerConnectedChanged handlers run there.
  ''' </summary>
  Private WithEvents tmrCheckStatus As Windows.Forms.Timer

  Private MyPinger As New OpenNETCF.Net.NetworkInformation.Ping
  Private MyPingerReply As OpenNETCF.Net.NetworkInformation.PingReply
  ' Empfänger der Status-Update-Nachrichten
  Friend Event ServerConnectedChanged(ByVal sender As Object, ByVal e As ServerConnectedChangedEventArgs)


  Friend Sub New(ByVal IP As String)
    sIP = IP

    ' First tick after 1 s, then every 5 s on a pool thread. The 2 s ping timeout is shorter than
    ' the interval.
    tmrPing = New Threading.Timer(AddressOf tmrPing_Tick, Nothing, 1000, 5000)

    tmrCheckStatus = New Windows.Forms.Timer
    tmrCheckStatus.Interval = 1000
    tmrCheckStatus.Enabled = False
  End Sub

  Friend Property ServerConnected() As Boolean
    Get
      ' Returns the latest raw ping result, not the last reported state. A value set here is
      ' reported on the next status tick if it differs.
      Return bFreshConnected
    End Get
    Set(ByVal Value As Boolean)
      bFreshConnected = Value
    End Set
  End Property

  Friend Property IP() As String
    Get
      Return sIP
    End Get
    Set(ByVal Value As String)
      sIP = Value
    End Set
  End Property

  Friend Property Enabled() As Boolean
    Get
      Return bEnabled
    End Get
    Set(ByVal Value As Boolean)
      ' Stopping only gates the ping timer, which keeps firing but returns at once.
      bEnabled = Value
      tmrCheckStatus.Enabled = Value
    End Set
  End Property
  ''' <summary>
  ''' Asynchron einen Ping an gegebenen Servernamen ababsetzen
  ''' </summary>
  ''' <remarks>-</remarks>
  Private Sub tmrPing_Tick(ByVal State As Object)

    If bEnabled = False Then Exit Sub
    ' Skips a tick while the previous ping thread is still running, so pings never overlap.
    If bPinging Then Exit Sub
    bPinging = True

    ' Ping auslösen 
    Dim PingThread As New Threading.Thread(AddressOf Ping)
    PingThread.Start()

  End Sub

  ''' <summary>
  ''' Den Verbindungsstatus des Servers testen
  ''' </summary>
  ''' <remarks>erzeugt Meldung, wenn sich der Status ändert</remarks>
  Private Sub tmrCheckStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckStatus.Tick
    ' Raises the event only on change. It starts False, so nothing is reported until the server is
    ' first reached.
    If bServerConnected = bFreshConnected Then Return
    bServerConnected = bFreshConnected
    RaiseEvent ServerConnectedChanged(Me, New ServerConnectedChangedEventArgs(bServerConnected))
  End Sub

  ''' <summary>
  ''' Server anpingen und Ergebnis verarbeiten
  ''' </summary>
  ''' <remarks>-</remarks>
  Private Sub Ping()
    Dim firsttmp As Boolean = bFirstPing
    Try

      ' Parses as bFirstPing Or (icon not Nothing And icon not pSignalIcons(0)). The first ping is
      ' always sent.
      If bFirstPing Or Not MAIN.pSignal.Icon(-1) Is Nothing And Not MAIN.pSignal.Icon(-1) Is MAIN.pSignalIcons(0) Then
        bFirstPing = False
        MyPingerReply = MyPinger.Send(IP, 2000)
        bFreshConnected = (MyPingerReply.Status = OpenNETCF.Net.NetworkInformation.IPStatus.Success)
      Else
        If Not MAIN.ActiveWindow Is Nothing Then bFreshConnected = False
      End If

    Catch ex As Exception
      ' Any failure, including a null reply, counts as disconnected.
      bFreshConnected = False
    Finally
      If firsttmp Then Application.DoEvents()
      ' Cleared in Finally so a failed ping cannot block later ticks.
      bPinging = False
    End Try

  End Sub

End Class

''' <summary>
''' Event-Argument der neu entwickelten Serverstatus-Klasse
''' </summary>
''' <remarks>-</remarks>
Friend Class ServerConnectedChangedEventArgs

  Private bConnected As Boolean = False

  Friend Sub New(ByVal Connected As Boolean)
    bConnected = Connected
  End Sub

  Friend ReadOnly Property Connected() As Boolean
    Get
      Return bConnected
    End Get
  End Property

End Class
