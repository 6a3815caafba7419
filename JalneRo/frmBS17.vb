Imports DalleTro.Windows.Forms

Public Class frmBS17

    ''' <summary>
    ''' Position row being picked; set by Proceed and read again by the checks and by Save.
    ''' </summary>
    Private PosRow As DtSt.KOPosRow
    ''' <summary>
    ''' Time Proceed was called, in "yyyy-MM-dd HH:mm:ss" form, sent to the script as the pick
    ''' start.
    ''' </summary>
    Private sPickStart As String
    ''' <summary>
    ''' Transaction id for the script call. Empty means a new one is created at the next Save. It is
    ''' kept after a failed Save and cleared by any edit or a successful Save.
    ''' </summary>
    Private TransGuid As String


    ''' <summary>
    ''' Shows one position for picking and activates the form. The head row is taken as the first
    ''' match on RefIdKopf, so a position without a head row fails at the index. Both input boxes
    ''' and the transaction id start empty.
    ''' </summary>
    Friend Sub Proceed(ByVal PosRow As DtSt.KOPosRow)

        Me.PosRow = PosRow
        sPickStart = Now.ToString("yyyy-MM-dd HH:mm:ss")
        TransGuid = ""

        Dim KopfRow As DtSt.KOKopfRow = CType(MAIN.Data.KOKopf.Select("RefIdKopf='" & PosRow.RefIdKopf & "'")(0), DtSt.KOKopfRow)
        lblAuf.Text = KopfRow.AuftragsNr
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)
        ' Shows the open quantity from GetOpenMenge, formatted with no decimals, followed by the
        ' unit of measure.
        lblMenge.Text = String.Format("{0} {1}", _
                        MAIN.FormatDecimal( _
                        CStr(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge)), True, "F0"), _
                        PosRow.BME)

        lblLO.Text = PosRow.Lagerort
        lblLP.Text = PosRow.Lagerplatz
        lblBME.Text = PosRow.BME

        ' A target of "0" is shown as shipping; any other value is shown as configuration.
        If PosRow.Ziel = "0" Then
            lblZiel.Text = "Versand"
        Else
            lblZiel.Text = "Konfiguration"
        End If

        txtMenge.Text = ""
        txtLP.Text = ""


        EnableButtons()

        ' ActiveWindow is assigned only when this form is not already active.
        If MAIN.ActiveWindow IsNot Me Then
            MAIN.ActiveWindow = Me
        End If
        txtMenge.Focus()

    End Sub

    Private Sub txtMenge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.GotFocus
        txtMenge.SelectAll()
    End Sub

    ''' <summary>
    ''' A changed quantity counts as a new booking, so the old transaction id is dropped.
    ''' </summary>
    Private Sub txtMenge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMenge.TextChanged
        EnableButtons()
        TransGuid = ""
    End Sub

    Private Sub txtMenge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMenge.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtLP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the location only when the quantity passes MengeCheck. Otherwise
    ''' MengeCheck has already put focus back here.
    ''' </summary>
    Private Sub txtMenge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMenge.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            If MengeCheck() Then
                txtLP.Focus()
            End If
        End If
    End Sub


    Private Sub txtLP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLP.GotFocus
        txtLP.SelectAll()
    End Sub

    ''' <summary>
    ''' A changed location counts as a new booking, so the old transaction id is dropped.
    ''' </summary>
    Private Sub txtLP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLP.TextChanged
        EnableButtons()
        TransGuid = ""
    End Sub

    Private Sub txtLP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLP.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtMenge.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Returns to the list form with False. btnSaveML passes True, but only after a successful
    ''' save.
    ''' </summary>
    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS16.Proceed(False)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: quantity, then location length, then Save with its warnings.
    ''' The first failure stops the chain, and the failing box keeps focus.
    ''' </summary>
    Private Sub btnSaveML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveML.Click

        If Not MengeCheck() Then Exit Sub

        If Not LPCheck() Then Exit Sub

        If Save() Then
            MAIN.frmBS16.Proceed(True)
        End If

    End Sub


    Private Sub EnableButtons()

        ' Save is possible only when both boxes have text. Their contents are checked only on
        ' click.
        btnSaveML.Enabled = (txtMenge.Text <> "" AndAlso txtLP.Text <> "")

    End Sub

    ''' <summary>
    ''' Leaves format errors to NumericCheck. Then it rejects any amount that is zero or negative,
    ''' so "0" shows and logs the BS17Menge error.
    ''' </summary>
    Private Function MengeCheck() As Boolean

        Const Process As ProcessId = ProcessId.KO

        If Not MAIN.NumericCheck(txtMenge.Text, True, Process) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            Return False
        End If

        If MAIN.GetMenge(txtMenge.Text) <= 0 Then

            DialogBox.Show(ML.GetTxt("Errors", "BS17Menge", ""), _
                            DialogBox.Styles.Err, _
                            ML.GetTxt("Errors", "Caption", ""), _
                            0, _
                            Nothing)

            MAIN.Logger.Log(LogType.Error, Process, String.Format("{0} [ArtNr={1}, Menge={2}]", _
                       ML.GetTxt("Errors", "BS17Menge", ""), PosRow.ArtikelNr, txtMenge.Text))

            txtMenge.Focus()
            txtMenge.SelectAll()

            Return False
        End If

        Return True

    End Function

    Private Function LPCheck() As Boolean

        Const Process As ProcessId = ProcessId.KO

        'Check der LP-Länge:
        'entweder 8- oder 10-stellig

        If Not txtLP.Text.Length = 8 And Not txtLP.Text.Length = 10 Then

            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), _
                      DialogBox.Styles.Err, _
                      ML.GetTxt("Errors", "Caption", ""), _
                      0, _
                      Nothing)

            MAIN.Logger.Log(LogType.Error, Process, String.Format("{0} [LP={1}]", _
                       ML.GetTxt("Errors", "BS3LPError", ""), txtLP.Text))

            txtLP.Focus()
            txtLP.SelectAll()

            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Warns when the booked total would not equal the target quantity. Example: target 10, already
    ''' 4, entered 5 gives 9, so the warning appears. Yes logs the difference and continues, and No
    ''' returns False with focus on the quantity.
    ''' </summary>
    Private Function Save() As Boolean

        Const Process As ProcessId = ProcessId.KO

        Dim NewMenge As Decimal = MAIN.GetMenge(txtMenge.Text)
        Dim OldMenge As Decimal = MAIN.GetMenge(PosRow.IstMenge)
        Dim SollMenge As Decimal = MAIN.GetMenge(PosRow.SollMenge)

        'Mengencheck: Gesamter Istmenge Pos == Sollmenge?

        If NewMenge + OldMenge <> SollMenge Then

            If DialogBox.Show(ML.GetTxt("Warnings", "BS17MgeDiff", ""), _
                   DialogBox.BtnCombination.YesNo, _
                   Icons.Information, _
                   Sounds.Warning, _
                   ML.GetTxt("Warnings", "Caption", ""), _
                   0, _
                   Nothing) = System.Windows.Forms.DialogResult.No Then

                txtMenge.Focus()
                txtMenge.SelectAll()

                Return False

            Else
                MAIN.Logger.Log(LogType.Warning, Process, String.Format("{0} [ArtikelNr={1},Menge={2}]", _
                            ML.GetTxt("Warnings", "BS17MgeDiff", ""), PosRow.ArtikelNr, txtMenge.Text))
            End If
        End If

        'Lagerplatzcheck:

        If Not String.IsNullOrEmpty(PosRow.Lagerplatz) AndAlso txtLP.Text <> PosRow.Lagerplatz Then

            If DialogBox.Show(ML.GetTxt("Warnings", "BS17LpDiff", ""), _
                                  DialogBox.BtnCombination.YesNo, _
                                  Icons.Information, _
                                  Sounds.Warning, _
                                  ML.GetTxt("Warnings", "Caption", ""), _
                                  0, _
                                  Nothing) = System.Windows.Forms.DialogResult.No Then

                txtLP.Focus()
                txtLP.SelectAll()
                Return False

            Else
                MAIN.Logger.Log(LogType.Warning, Process, String.Format("{0} [ArtikelNr={1},LP={2}]", _
                            ML.GetTxt("Warnings", "BS17LpDiff", ""), PosRow.ArtikelNr, txtLP.Text))

            End If
        End If

        ' The id is created once and then reused until the input changes or a save succeeds. A
        ' repeated attempt after an "ERROR" result therefore sends the same id.
        If TransGuid = "" Then
            TransGuid = PocketGuid.StringGuid()
        End If

        ' Arguments are passed in this order: position id, pick start, entered quantity, storage
        ' area, location, transaction id.
        Dim Res As String = MAIN.Scripter.ExecuteScript("BS17_KO_SET_POS", _
                                                        New String() {PosRow.RefIdPos, _
                                                        sPickStart, _
                                                        txtMenge.Text, _
                                                        PosRow.Lagerort, _
                                                        txtLP.Text, _
                                                        TransGuid}, _
                                                        "|", True).Trim

        ' On "ERROR" the local row is left unchanged and the transaction id is kept.
        If Res = "ERROR" Then Return False

        TransGuid = ""
        ' The stored actual quantity becomes old plus new. For example, 4 plus 6 gives "10".
        PosRow.IstMenge = (NewMenge + OldMenge).ToString

        ' A position is finished only on an exact match. For example, a total of 11 against a
        ' target of 10 is booked but stays open.
        If NewMenge + OldMenge = SollMenge Then
            PosRow.Finished = "1"
        End If

        ' Commits the local edits to KOPos so the row no longer counts as changed.
        MAIN.Data.KOPos.AcceptChanges()

        Return True

    End Function

End Class
