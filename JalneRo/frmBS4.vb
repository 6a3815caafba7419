' Shows the info rows for one order position's article. Proceed fills the article labels, then
' loads rows for the article number into the shared ELInfo table through a server script, sums
' them and lists them. The list never keeps focus, so keys go to the OK button. OK empties ELInfo
' and returns to frmBS3.
Imports DalleTro.Configuration
Imports DalleTro.Data
Imports DalleTro.Windows.Forms
Imports DalleTro.Tools
Imports DalleTro.Tools.DalvozaScripter
Imports JalneRo.DtSt
Imports System.Data.Common
Public Class frmBS4

    Private PosRow As ELPosRow
    ''' <summary>
    ''' Order matters: GetData must refill ELInfo before UpdateTotalMenge and RefreshSml read it,
    ''' and the first list entry is selected only when any exist.
    ''' </summary>
    Friend Sub Proceed(ByVal PosRow As ELPosRow)
        Me.PosRow = PosRow

        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = ReplaceAmpersand(PosRow.ArtikelBez2)
        GetData(PosRow.ArtikelNr)
        UpdateTotalMenge()
        RefreshSml()
        If smlPos.Items.Count > 0 Then smlPos.SelectedIndex = 0
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        btnOKML.Focus()
    End Sub

    ''' <summary>
    ''' Focus is pushed back to the OK button so its KeyDown handler receives the keys and moves the
    ''' list selection through SelectPosition.
    ''' </summary>
    Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
        btnOKML.Focus()
    End Sub
    Private Sub btnOKML_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnOKML.KeyDown
        SelectPosition(e, smlPos)
    End Sub
    Private Sub btnOKML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKML.Click
        ' AcceptChanges after Clear leaves ELInfo empty with no pending deletions before switching
        ' back.
        Data.ELInfo.Clear()
        Data.ELInfo.AcceptChanges()
        ActiveWindow = MAIN.frmBS3
    End Sub

    Private Sub UpdateTotalMenge()
        Dim TotMge As Decimal = 0
        ' Each row's Menge goes through GetMenge; for example, rows of 3 and 5 give 8, shown with
        ' no decimals and followed by the position's BME.
        For Each InfoRow As ELInfoRow In data.ELInfo.Rows
            TotMge += GetMenge(InfoRow.Menge)
        Next
        lblOffMge.Text = String.Format("{0} {1}", FormatDecimal(CStr(TotMge), True, "F0"), PosRow.BME)
    End Sub
    Private Sub RefreshSml()
        smlPos.BeginUpdate()
        smlPos.Items.Clear()
        smlPos.Items.Sorted = False
        For Each InfoRow As ELInfoRow In data.ELInfo.Rows
            Dim li As New OpenNETCF.Windows.Forms.SmartListItem
            Dim sMenge As String = ""
            Try
                sMenge = FormatDecimal(InfoRow.Menge, True, "F0")
            Catch ex As Exception
                sMenge = "---"
            End Try
            li.Text = PaddSpaces({8, 10, 5, 4}, {InfoRow.LO, InfoRow.LP, sMenge, InfoRow.BME}, _
                                 {False, False, True, False})
            smlPos.Items.Add(li)
        Next
        smlPos.EndUpdate()
        If smlPos.Items.Count > 0 Then smlPos.EnsureVisible(0)
    End Sub

    Private Function GetData(ByVal ArtNr As String)
        Dim reply As String = Scripter.ExecuteScript("BS04_EL_GET_INFO", {ArtNr}, "|", True).Trim
        ' An ERROR reply returns False before clearing, so rows from an earlier call stay in
        ' ELInfo.
        If reply = "ERROR" Then Return False
        Data.ELInfo.Clear()
        Data.ELInfo.AcceptChanges()
        If ConvertCSV(reply, Data.ELInfo) Is Nothing Then Return False
        Data.ELInfo.AcceptChanges()
        Return True
    End Function

End Class
