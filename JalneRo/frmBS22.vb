' Collects component serial numbers for one header position and one component position, and stores
' each one as a KOFBom row linked to the header serial. The four-argument Proceed sets the shared
' row fields and can store an initial component serial before it calls the parameterless Proceed,
' which fills the labels, reloads the list and activates the form. When the user enters a serial
' and presses Enter, the code parses it as a label code, checks the article number and passes it
' to btnNextML_Click. That handler either hands an already stored row to frmBS23 or adds a new
' row. Exit returns to frmBS21 with the header row and header serial.
Partial Public Class frmBS22

#Region " Fields "

    Dim PosRowHaupt As DtSt.KOFPosRow
    Dim PosRowKomp As DtSt.KOFPosRow
    ''' <summary>
    ''' The header serial is written into every KOFBom row this form adds, and it is passed back to
    ''' frmBS21 on exit.
    ''' </summary>
    Dim SnNrHaupt As String

#End Region

#Region " Initialization "

    Friend Sub Proceed(ByVal PosRowHaupt As DtSt.KOFPosRow, _
                       ByVal PosRowKomp As DtSt.KOFPosRow, _
                       ByVal SnNrHaupt As String, _
                       ByVal SnNrKomp As String)

        ' Initialize members
        Me.PosRowHaupt = PosRowHaupt
        Me.PosRowKomp = PosRowKomp
        Me.SnNrHaupt = SnNrHaupt

        ' Store KOFBomRow if neccessary
        If Not String.IsNullOrEmpty(SnNrKomp) Then
            ' The fields are assigned first because GetExistingRow filters on them, so re-entering
            ' the form with a serial that is already stored adds no second row.
            If GetExistingRow(SnNrKomp) Is Nothing Then
                MAIN.Data.KOFBom.AddKOFBomRow(PosRowHaupt.RefIdPos, PosRowKomp.RefIdPos, SnNrHaupt, SnNrKomp)
                MAIN.Data.KOFBom.AcceptChanges()
            End If
        End If

        ' Proceed with normal call
        Proceed()
    End Sub

    Friend Sub Proceed()

        ' Initialize controls
        lblAuf.Text = MAIN.Data.KOFKopf(0).AuftragsNr
        lblHArtNr.Text = PosRowHaupt.ArtikelNr
        lblKArtNr.Text = PosRowKomp.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRowKomp.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRowKomp.ArtikelBez2)
        ' The list is rebuilt from KOFBom, so it includes any row the four-argument Proceed has
        ' just stored.
        RefreshList()
        txtSn.Text = ""
        EnableButtons()

        ' Switch visible window if neccessary
        If MAIN.ActiveWindow IsNot Me Then
            MAIN.ActiveWindow = Me
        End If
        txtSn.Focus()

    End Sub

#End Region

#Region " Textbox Callbacks "

    Private Sub txtSn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSn.GotFocus
        ' Selecting all the text lets the next scan replace the previous entry.
        txtSn.SelectAll()
    End Sub

    Private Sub txtSn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSn.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtSn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSn.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                ' Enter does nothing while the box is empty, because EnableButtons has disabled
                ' btnNextML.
                If btnNextML.Enabled Then

                    e.Handled = True

                    ' Check serial number
                    Dim Code As Dictionary(Of String, String)
                    Dim SN As String = txtSn.Text
                    Dim ArtNr As String = Nothing
                    ' If ParseCode returns Nothing, the raw text stays the serial and ArtNr stays
                    ' Nothing, so the article check below is skipped.
                    Code = MAIN.ArtikelEtikettParser.ParseCode(txtSn.Text, True, ProcessId.KOF)
                    If Code IsNot Nothing Then
                        SN = Code("SN")
                        ArtNr = Code("ARTNR")
                    End If

                    ' Check article number
                    If Not String.IsNullOrEmpty(ArtNr) Then
                        ' On a mismatch the entry is kept and selected for correction, and nothing
                        ' is stored.
                        If ArtNr <> PosRowKomp.ArtikelNr Then
                            DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS22Art", ""), DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                            MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [S/N={1}]", ML.GetTxt("Errors", "BS22Art", ""), SN))
                            txtSn.SelectAll()
                            txtSn.Focus()
                            Return
                        End If
                    End If

                    ' Store serial number and raise click event
                    txtSn.Text = SN
                    ' The handler is called directly, and it ignores its sender and event
                    ' arguments.
                    btnNextML_Click(Nothing, Nothing)

                End If
        End Select
    End Sub

#End Region

#Region " Toolbar Callbacks "

    Private Sub btnExitML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitML.Click
        MAIN.frmBS21.Proceed(PosRowHaupt, SnNrHaupt, True)
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click

        ' Write data
        Dim KOFBomRow As DtSt.KOFBomRow = GetExistingRow(txtSn.Text)
        ' When the serial already exists for this pair, the row goes to frmBS23 and the text box
        ' is left unchanged.
        If KOFBomRow IsNot Nothing Then
            MAIN.frmBS23.Proceed(KOFBomRow)
        Else
            MAIN.Data.KOFBom.AddKOFBomRow(PosRowHaupt.RefIdPos, PosRowKomp.RefIdPos, SnNrHaupt, txtSn.Text)
            MAIN.Data.KOFBom.AcceptChanges()

            ' Add serial to listbox and prepare new input
            lstSn.Items.Add(txtSn.Text)
            txtSn.Text = ""
            txtSn.Focus()
            EnableButtons()
        End If
    End Sub

#End Region

#Region " Private methods "

    Private Sub EnableButtons()

        ' Next SN
        btnNextML.Enabled = txtSn.Text <> ""

    End Sub

    Private Function GetExistingRow(ByVal SN As String) As DtSt.KOFBomRow

        ' Find existing row
        With MAIN.Data.KOFBom
            Dim Row As DtSt.KOFBomRow
            ' Single quotes in the serial are doubled for the filter expression, for example AB'1
            ' becomes AB''1. The first matching row is returned.
            For Each Row In .Select("RefIdPosHaupt='" & PosRowHaupt.RefIdPos & "'" & _
                                    " AND RefIdPosKomp='" & PosRowKomp.RefIdPos & "'" & _
                                    " AND SnNrKomp='" & Replace(SN, "'", "''") & "'")
                Return Row
            Next
            Return Nothing
        End With
    End Function

    Private Sub RefreshList()

        ' Update list of component serial numbers
        lstSn.Items.Clear()
        With MAIN.Data.KOFBom
            ' The list shows every component serial stored for this header and component position
            ' pair, whichever header serial each row carries.
            For Each Row As DtSt.KOFBomRow In .Select("RefIdPosHaupt='" & PosRowHaupt.RefIdPos & "'" & _
                                                      " AND RefIdPosKomp='" & PosRowKomp.RefIdPos & "'")
                lstSn.Items.Add(Row.SnNrKomp)
            Next
        End With
    End Sub

#End Region

End Class
