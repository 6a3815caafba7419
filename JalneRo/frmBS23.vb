' Lets the user enter two values and a flag for a component row of a KOFBom table, then records
' them as a KOFDef row. Proceed must run first: it stores the row, fills the labels from the
' matching KOFPos rows and resets the inputs. Saving checks the length of txtZLP, adds the KOFDef
' row, removes the KOFBom row and hands control back to frmBS22.Proceed. The back button returns
' there without changing any data.
Imports DalleTro.Windows.Forms

Public Class frmBS23

    ''' <summary>
    ''' Set by Proceed and read by the save handler, so saving before Proceed has run has no row to
    ''' work with.
    ''' </summary>
    Private PosRowBom As DtSt.KOFBomRow

    Friend Sub Proceed(ByVal PosRowBom As DtSt.KOFBomRow)

        Me.PosRowBom = PosRowBom

        ' Select returns an array of matches and (0) takes the first, so a RefIdPos with no
        ' matching row throws here.
        Dim PosRowKomp As DtSt.KOFPosRow = CType(MAIN.Data.KOFPos.Select("RefIdPos='" & PosRowBom.RefIdPosKomp & "'")(0), DtSt.KOFPosRow)

        lblAuf.Text = MAIN.Data.KOFKopf(0).AuftragsNr
        lblHArtNr.Text = CType(MAIN.Data.KOFPos.Select("RefIdPos='" & PosRowBom.RefIdPosHaupt & "'")(0), DtSt.KOFPosRow).ArtikelNr
        lblKArtNr.Text = PosRowKomp.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRowKomp.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRowKomp.ArtikelBez2)
        lblSn.Text = PosRowBom.SnNrKomp

        ' Clearing the inputs keeps a previous entry from carrying over, so EnableButtons then
        ' leaves save disabled.
        txtZLO.Text = ""
        txtZLP.Text = ""
        cbxDefML.Checked = False

        EnableButtons()

        If MAIN.ActiveWindow IsNot Me Then
            MAIN.ActiveWindow = Me
        End If
        txtZLO.Focus()

    End Sub

#Region "Event-Handling"

    Private Sub txtZLO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtZLO.GotFocus
        txtZLO.SelectAll()
    End Sub

    Private Sub txtZLO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtZLO.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtZLO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles txtZLO.KeyDown
        ' Handled stops the key from reaching the box, and Down or Enter moves on to the second
        ' field.
        If e.KeyCode = Windows.Forms.Keys.Down Then
            e.Handled = True
            txtZLP.Focus()
        End If
    End Sub

    Private Sub txtZLO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtZLO.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Windows.Forms.Keys.Enter) Then
            e.Handled = True
            txtZLP.Focus()
        End If
    End Sub

    Private Sub txtZLP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtZLP.GotFocus
        txtZLP.SelectAll()
    End Sub

    Private Sub txtZLP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtZLP.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtZLP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles txtZLP.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then
            e.Handled = True
            txtZLO.Focus()
        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles btnBackML.Click
        ' The KOFBom row is kept, so it is still there when frmBS22 takes over.
        MAIN.frmBS22.Proceed()
    End Sub

    Private Sub btnSaveML_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles btnSaveML.Click

        ' Validation runs before any table is touched, so a rejected entry changes no data.
        If Not LPCheck() Then
            Exit Sub
        End If

        ' IIf returns Object, so the cast turns the flag into "1" when checked and "0" otherwise.
        ' PosRowBom is read here, before the row is removed.
        MAIN.Data.KOFDef.AddKOFDefRow(PosRowBom.RefIdPosKomp, PosRowBom.SnNrKomp, _
                txtZLO.Text, txtZLP.Text, CType(IIf(cbxDefML.Checked, "1", "0"), String))
        MAIN.Data.KOFDef.AcceptChanges()
        MAIN.Data.KOFBom.RemoveKOFBomRow(PosRowBom)
        MAIN.Data.KOFBom.AcceptChanges()
        MAIN.frmBS22.Proceed()

    End Sub

#End Region

    Private Function LPCheck() As Boolean

        ' Only lengths 8 and 10 pass, so 9 characters fail. The log entry includes the rejected
        ' value.
        If txtZLP.Text.Length <> 8 And _
           txtZLP.Text.Length <> 10 Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", _
                "Caption", ""), 0, Nothing)
            MAIN.Logger.Log( _
                LogType.Error, ProcessId.KOF, _
                ML.GetTxt("Errors", "BS3LPError", "") & " [LP=" & txtZLP.Text & "]")
            txtZLP.Focus()
            txtZLP.SelectAll()
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub EnableButtons()

        ' Any non-empty text counts, so a single space in each box is enough to enable save.
        btnSaveML.Enabled = (txtZLO.Text <> "" And txtZLP.Text <> "")

    End Sub

End Class
