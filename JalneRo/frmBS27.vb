' Records the picked quantity for one order position. Proceed loads a position row, stamps the
' pick start time, fills the labels and clears the entry. The save button runs MengeCheck and then
' Save, which asks for confirmation when the quantity misses the target. Save then calls a script
' with the position, start time, quantity and a transaction ID. After a successful save the form
' returns to frmBS25 with True, and the back button returns with False.
Option Explicit On
Option Strict On

Imports DalleTro.Tools
Imports DalleTro.Windows.Forms

Public Class frmBS27

#Region " Private Declarations "

    ''' <summary>
    ''' Position being booked, set by Proceed and read by Save.
    ''' </summary>
    Private PosRow As DtSt.VEPosRow
    ''' <summary>
    ''' Taken once in Proceed and sent unchanged with every save attempt for this position.
    ''' </summary>
    Private sPickStart As String
    ''' <summary>
    ''' Kept across failed saves so a retry reuses the same ID, and cleared when the text changes or
    ''' a save succeeds.
    ''' </summary>
    Private TransGuid As String
#End Region

#Region " Public Methods "

    Friend Sub Proceed(ByVal PosRow As DtSt.VEPosRow)

        Me.PosRow = PosRow

        sPickStart = Now.ToString("yyyy-MM-dd HH:mm:ss")
        TransGuid = ""

        ' The order number comes from the first header row, so Data.VEKopf must hold at least one
        ' row.
        lblAuf.Text = Data.VEKopf(0).AuftragsNr
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = ReplaceAmpersand(PosRow.ArtikelBez2)
        ' Shows the picked and target quantities separated by a slash, followed by the unit.
        lblOffMge.Text = String.Format("{0}/{1} {2}", _
                                      FormatDecimal(PosRow.IstMenge, True, "F0"), _
                                      FormatDecimal(PosRow.SollMenge, True, "F0"), _
                                      PosRow.BME)
        lblBME.Text = PosRow.BME

        txtMenge.Text = ""

        EnableButtons()

        If ActiveWindow IsNot Me Then ActiveWindow = Me
        txtMenge.Focus()

    End Sub

#End Region

#Region " Control Events "

    Private Sub txtMenge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.GotFocus

        txtMenge.SelectAll()

    End Sub

    Private Sub txtMenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.TextChanged

        EnableButtons()
        ' Any edit drops the pending transaction ID, so the next save creates a new one.
        TransGuid = ""

    End Sub

#End Region

#Region " Button Events "

    Private Sub btnBackML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackML.Click

        MAIN.frmBS25.Proceed(False)

    End Sub

    Private Sub btnSaveML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveML.Click

        If Not MengeCheck() Then Exit Sub

        If Save() Then
            MAIN.frmBS25.Proceed(True)
        Else
            ' On a failed save the form stays open with the entry selected for retyping.
            txtMenge.SelectAll()
            txtMenge.Focus()
        End If

    End Sub

#End Region

#Region " Control Hilfsmethoden "

    Private Sub EnableButtons()

        ' This only tests for empty text, and MengeCheck validates the content on save.
        btnSaveML.Enabled = (txtMenge.Text <> "")

    End Sub

#End Region

#Region " Menge Prüfen "

    Private Function MengeCheck() As Boolean

        If Not NumericCheck(txtMenge.Text, True, ProcessId.VE) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            Return False
        End If

        Return True

    End Function


#End Region

#Region " SQL "

    Private Function Save() As Boolean

        ' Mengen prüfen. Wenn Ist- und neue Menge nicht der SollMenge entsprechen -> Warnung
        Dim decNewMenge As Decimal = GetMenge(txtMenge.Text)
        Dim decOldMenge As Decimal = GetMenge(PosRow.IstMenge)
        Dim decSollMenge As Decimal = GetMenge(PosRow.SollMenge)

        ' Example: IstMenge 4 and SollMenge 10 with entry 5 gives 9, which differs from 10, so the
        ' user is asked, while entry 6 passes silently; over-picking also asks.
        If decNewMenge + decOldMenge <> decSollMenge Then
            If DialogBox.Show(ML.GetTxt("Warnings", "BS27MgeDiff", ""), _
                              DialogBox.BtnCombination.YesNo, _
                              Icons.Question, _
                              Sounds.Warning, _
                              ML.GetTxt("Warnings", "Caption", ""), _
                              0, _
                              Nothing) = Windows.Forms.DialogResult.No Then
                txtMenge.Focus()
                txtMenge.SelectAll()
                Return False
            Else
                Logger.Log(LogType.Warning, _
                           ProcessId.VE, _
                           String.Format("{0} [ArtikelNr={1},Menge={2}]", _
                                         ML.GetTxt("Warnings", "BS27MgeDiff", ""), _
                                         PosRow.ArtikelNr, _
                                         txtMenge.Text))
            End If
        End If

        ' Ev. TransGuid kreieren
        If TransGuid = "" Then TransGuid = PocketGuid.StringGuid

        ' Arguments are passed in this order: position reference, pick start, formatted quantity,
        ' transaction ID.
        Dim TxtOut As String = Scripter.ExecuteScript("BS27_VE_SET_POS", _
                                                     New String() {PosRow.RefIdPos, _
                                                                   sPickStart, _
                                                                   FormatDecimal(txtMenge.Text, False, "F0"), _
                                                                   TransGuid}, _
                                                                   "|", True).Trim

        ' Only the exact text ERROR counts as failure, and TransGuid is kept for the retry.
        If TxtOut = "ERROR" Then Return False

        TransGuid = ""

        Return True

    End Function

#End Region


End Class
