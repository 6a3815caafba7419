''' <summary>
''' Shows a device status screen with the serial number, battery state, the first wireless adapter's
''' IP address, access point and signal bar, and the result of a scripted reachability check. The
''' adapter is looked up in the constructor and again on each timer tick while none has been found.
''' The refresh timer runs only while this form is active, and each tick re-arms it only if
''' MAIN.ActiveWindow is still this form.
''' </summary>
Public Class frmStatus
    ''' <summary>
    ''' Stays Nothing until a wireless adapter is found, so each tick retries the lookup.
    ''' </summary>
    Dim NetAdapter As OpenNETCF.Net.Adapter

    Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        RecreateNetAdapter()

        lblDeviceID.Text = MAIN.SerialNumber
    End Sub

    Friend Sub Proceed()
        MAIN.frmLastSetup = Me
        If Not MAIN.ActiveWindow Is Me Then
            MAIN.ActiveWindow = Me
        End If
    End Sub

    Private Sub frmStatus_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        tmrRefresh.Enabled = True
    End Sub

    Private Sub frmStatus_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        tmrRefresh.Enabled = False
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingsML.Click
        MAIN.frmSetup.Proceed()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelML.Click
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        ' Stopping the timer during the work keeps a slow adapter query from overlapping the next
        ' tick.
        tmrRefresh.Enabled = False
        Try
            BatteryLife1.UpdateBatteryLife()

            If NetAdapter Is Nothing Then
                RecreateNetAdapter()
            Else
                lblIP.Text = NetAdapter.CurrentIpAddress
                lblSSID.Text = NetAdapter.AssociatedAccessPoint
                ' Maps decibels onto the bar's 0..50 range: -71 dB gives 29. Readings outside
                ' -100..-50 are held at the nearest end of that range.
                prgRSSI.Value = Math.Min(prgRSSI.Maximum, Math.Max(prgRSSI.Minimum, _
                        NetAdapter.SignalStrengthInDecibels + 100))
            End If
        Catch ex As Exception
            ' A failure in the battery or adapter reads puts the placeholder on all three labels,
            ' including the script-check label.
            lblIP.Text = "Testing ..."
            lblSSID.Text = "Testing ..."
            lblDalvoza.Text = "Testing ..."
        End Try
        tmrRefresh.Enabled = (MAIN.ActiveWindow Is Me)
    End Sub

    Private Sub btnDkTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDkTestML.Click
        Try
            lblDalvoza.Text = "Testing ..."
            ' Refresh paints the placeholder before the blocking web service call.
            lblDalvoza.Refresh()
            ' Any reply other than the literal "ERROR" counts as reachable.
            If MAIN.Scripter.UnderlyingWebService.ExecuteScript("911", "") <> "ERROR" Then
                lblDalvoza.Text = "OK"
            Else
                lblDalvoza.Text = "Offline"
            End If
        Catch ex As Exception
            lblDalvoza.Text = "Offline"
        End Try
    End Sub
    Private Sub RecreateNetAdapter()

        Dim NetAdapters As OpenNETCF.Net.AdapterCollection = OpenNETCF.Net.Networking.GetAdapters

        If NetAdapters.Count > 0 Then
            Dim i As Integer = 0
            ' Exit For keeps the first wireless adapter in collection order; if no adapter is
            ' wireless, NetAdapter keeps its previous value.
            For i = 0 To NetAdapters.Count - 1
                If NetAdapters.Item(i).IsWireless Then
                    NetAdapter = NetAdapters.Item(i)
                    Exit For
                End If
            Next
        End If

        If Not NetAdapter Is Nothing Then
            ' Formats the MAC as hyphen-separated hex pairs, such as 00-1A-2B-3C-4D-5E.
            lblRfMac.Text = BitConverter.ToString(NetAdapter.MacAddress, 0, _
                    NetAdapter.MacAddress.Length)
        End If
    End Sub
End Class
