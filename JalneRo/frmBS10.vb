' Shows the positions of the repair order loaded in MAIN.Data.REPKopf and REPPos, lets the user
' scan or type an article number to pick a position, and passes that position to frmBS11. Proceed
' fills the header labels and rebuilds the list. The checkbox switches sFilterString between all
' positions and unfinished ones only, and RefreshSml reads that string when it rebuilds. On exit,
' the list is either ended or cancelled through a script. On success both tables are cleared and
' control returns to frmBS9.
Imports DalleTro.Windows.Forms

Public Class frmBS10

  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' KopfRow is re-read on every call, so REPKopf needs at least one row or the index access
  ''' throws. With WithRefresh False, the list and filter are kept and only the input and selection
  ''' are reset.
  ''' </summary>
  Friend Sub Proceed(ByVal WithRefresh As Boolean)

    KopfRow = MAIN.Data.REPKopf(0)

    txtArtNr.Text = ""

    If WithRefresh Then

      lblRetNr.Text = KopfRow.RepNr
      lblKunde.Text = KopfRow.KundNr
      lblKundName.Text = MAIN.ReplaceAmpersand(KopfRow.KundName)

      ' The filter string must be updated before RefreshSml, because RefreshSml selects rows with
      ' sFilterString.
      UpdateFilterString()
      RefreshSml()

    End If

    ' Selecting index 0 raises SelectedIndexChanged, which enables the Next button. For an empty
    ' list, EnableButtons below disables it.
    If smlPos.Items.Count > 0 Then
      smlPos.SelectedIndex = 0
    Else
      smlPos.SelectedIndex = -1
    End If

    EnableButtons()

    If Not MAIN.ActiveWindow Is Me Then MAIN.ActiveWindow = Me
    txtArtNr.Focus()

  End Sub
  Private Sub cbxErlML_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles cbxErlML.CheckStateChanged

    UpdateFilterString()
    RefreshSml()

  End Sub
  ''' <summary>
  ''' Focus is sent back to the text box so that scanner input always lands there. The list
  ''' selection is moved from txtArtNr's KeyDown through MAIN.SelectPosition.
  ''' </summary>
  Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles smlPos.GotFocus

    txtArtNr.Focus()

  End Sub
  Private Sub txtArtNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
      Handles txtArtNr.KeyDown

    MAIN.SelectPosition(e, smlPos)

  End Sub
  Private Sub smlPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles smlPos.SelectedIndexChanged

    '///////////////////////////////////////////////////////////////////////////////////
    ' Enable or disable buttons according to current item selection
    '///////////////////////////////////////////////////////////////////////////////////

    EnableButtons()

    '///////////////////////////////////////////////////////////////////////////////////
    ' If no item is selected and at least one item exists,
    ' select the first one
    '///////////////////////////////////////////////////////////////////////////////////

    If smlPos.SelectedIndex < 0 OrElse _
       smlPos.SelectedIndex >= smlPos.Items.Count Then
      ' Setting index 0 here raises this event again, and that second pass enables the button for
      ' the new selection.
      If smlPos.Items.Count > 0 Then smlPos.SelectedIndex = 0
    End If

  End Sub
  Private Sub txtArtNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtArtNr.KeyPress

    ' Only Enter triggers processing; any other key is typed normally. Handled stops the default
    ' Enter handling of the text box.
    If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
    e.Handled = True

    '///////////////////////////////////////////////////////////////////////////////////
    ' If input field is empty, then proceed to BS11
    ' with the currently selected item (if any) 
    '///////////////////////////////////////////////////////////////////////////////////

    If txtArtNr.Text = "" AndAlso _
       smlPos.SelectedIndex > -1 AndAlso _
       smlPos.SelectedIndex < smlPos.Items.Count Then

      ' An empty input with a valid selection acts like the Next button. Exit Sub prevents a
      ' lookup with an empty article number.
      btnNextML_Click(Me, Nothing) : Exit Sub

    End If

    '///////////////////////////////////////////////////////////////////////////////////
    ' Try to parse a DK2 or PCA2 article label
    '///////////////////////////////////////////////////////////////////////////////////

    Dim dic As Dictionary(Of String, String)
    Dim sArtNr As String = txtArtNr.Text
    Dim sSN As String = Nothing

    ' When the parser returns Nothing, the raw text is used as the article number and sSN stays
    ' Nothing. When it returns a dictionary, both the ARTNR and SN keys are read from it.
    dic = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.REP)

    If Not dic Is Nothing Then
      sArtNr = dic.Item("ARTNR")
      sSN = dic.Item("SN")
    End If

    ' The box now shows the parsed article number, so the error log below records the parsed value
    ' rather than the raw scan.
    txtArtNr.Text = sArtNr

    '///////////////////////////////////////////////////////////////////////////////////
    ' Lookup position in array of reparaturauftrag positions
    '///////////////////////////////////////////////////////////////////////////////////

    Dim PosRow As DtSt.REPPosRow = LookupPos(sArtNr)

    If PosRow Is Nothing Then

      ' Alert if not found

      DialogBox.Show( _
          ML.GetTxt("Errors", "BS10ArtNotFound", ""), _
          DialogBox.Styles.Err, _
          ML.GetTxt("Errors", "Caption", ""), 0, Nothing)

      ' Show error in log file

      MAIN.Logger.Log( _
          LogType.Error, ProcessId.REP, _
          String.Format("{0} [ArtNr={1}]", _
          ML.GetTxt("Errors", "BS10ArtNotFound", ""), txtArtNr.Text))
      ' Selecting the text lets the next scan overwrite the rejected input.
      txtArtNr.SelectAll()
      txtArtNr.Focus()

    Else

      ' Proceed to BS11
      ' If SN is not nothing, then pass serial number
      ' to module-level variable in frmBS11
      ' because that form re-gets the KopfRow
      ' AFTER being called

      MAIN.frmBS11.Proceed(PosRow, sSN)

    End If

  End Sub
  Private Sub btnExitML_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles btnExitML.Click

    ' Work counts as done when any position has a nonzero IstMenge. In that case the list is
    ' ended; otherwise it is cancelled.
    If SomethingDone() Then

      If Not AreAllPositionsFinished() Then
        ' An answer of 1 keeps the user on this form while positions are still unfinished.
        If MAIN.ShowStandardMessageBox("frmBS10a", 1) = 1 _
        Then
          txtArtNr.SelectAll()
          txtArtNr.Focus()
          Exit Sub
        End If
      End If

      ' If the script reports ERROR, the form stays open and the tables remain untouched.
      If EndOfList() Then MAIN.frmBS9.Proceed()

    Else

      If CancelList() Then MAIN.frmBS9.Proceed()

    End If

  End Sub
  Private Sub btnNextML_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles btnNextML.Click

    ' Relies on btnNextML being enabled only for a valid selection. The Tag holds the row that
    ' RefreshSml stored.
    Dim PosRow As DtSt.REPPosRow = _
        DirectCast(CType(me.smlPos.Items( _
        me.smlPos.SelectedIndex), SmartListItemWithTag).Tag, _
        DtSt.REPPosRow)

    MAIN.frmBS11.Proceed(PosRow, Nothing)

  End Sub

#End Region

#Region " Private Variables "

  Private KopfRow As DtSt.REPKopfRow
  Private sFilterString As String = ""

#End Region

#Region " Private Methods "

  Private Sub UpdateFilterString()

    If cbxErlML.Checked Then

      ' An empty filter makes DataTable.Select return every row, so finished positions are shown
      ' as well.
      sFilterString = ""

    Else

      sFilterString = "Finished='0'"

    End If

  End Sub
  Private Function AreAllPositionsFinished() As Boolean

    ' Checks the whole table, independent of the display filter.
    Return (MAIN.Data.REPPos.Select("Finished='0'").Length = 0)

  End Function
  Private Function SomethingDone() As Boolean

    Dim DecMenge As Decimal
    Dim i As Integer
    Dim PosRow As DtSt.REPPosRow

    For i = 0 To MAIN.Data.REPPos.Count - 1

      PosRow = MAIN.Data.REPPos.Item(i)
      ' The loop stops at the first position with a nonzero quantity.
      DecMenge = MAIN.GetMenge(PosRow.IstMenge)
      If DecMenge <> 0 Then Return True

    Next

    Return False

  End Function
  Private Sub EnableButtons()

    '///////////////////////////////////////////////////////////////////////////////////
    ' If an item is selected, then enable the button to proceed to BS11 for the item
    '///////////////////////////////////////////////////////////////////////////////////

    Me.btnNextML.Enabled = _
         (smlPos.SelectedIndex > -1 AndAlso _
          smlPos.SelectedIndex < smlPos.Items.Count)

  End Sub
  Private Sub RefreshSml()

    Dim PosRow As DtSt.REPPosRow
    Dim StringObject As SmartListItemWithTag
    Dim sMenge As String
    Dim e As Exception

    '///////////////////////////////////////////////////////////////////////////////////
    ' Display the result set in a SmartList
    '///////////////////////////////////////////////////////////////////////////////////

    smlPos.BeginUpdate()
    smlPos.Items.Clear()
    ' With sorting off, items keep the row order returned by Select.
    smlPos.Items.Sorted = False

    For Each PosRow In MAIN.Data.REPPos.Select(sFilterString)

      StringObject = New SmartListItemWithTag

      ' If the open quantity cannot be computed or formatted, "---" is shown so that the remaining
      ' rows are still listed.
      Try
        sMenge = MAIN.FormatDecimal( _
            MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString(), _
            True, "F0")
      Catch e
        sMenge = "---"
      End Try

      With StringObject
        ' Each item has three lines: article number, open quantity and unit in columns of width
        ' 14, 10 and 4, then the two description lines at width 30.
        .Text = MAIN.PaddSpaces( _
            New Integer() {14, 10, 4}, _
            New String() {PosRow.ArtikelNr, sMenge, PosRow.BME}, _
            New Boolean() {False, True, False})
        .Text += vbCrLf + MAIN.PaddSpaces( _
            New Integer() {30}, _
            New String() {MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)})
        .Text += vbCrLf + MAIN.PaddSpaces( _
            New Integer() {30}, _
            New String() {MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)})
        ' The row is stored in the Tag so that btnNextML can reach it without a new lookup.
        .Tag = PosRow
      End With

      smlPos.Items.Add(StringObject)

    Next

    smlPos.EndUpdate()

  End Sub
  Private Function LookupPos(ByVal ArtNr As String) As DtSt.REPPosRow

    Dim PosRow As DtSt.REPPosRow
    Dim i As Integer
    Dim Rows() As DataRow
    Dim QueryString As String

    '///////////////////////////////////////////////////////////////////////////////////
    ' Query for article number only
    '///////////////////////////////////////////////////////////////////////////////////

    QueryString = "ArtikelNr='" + Replace(ArtNr, "'", "''") + "'"
    Rows = MAIN.Data.REPPos.Select(QueryString)

    ' Only the first matching row is returned, even if the article occurs on several positions.
    ' With no match, the loop is skipped and Nothing is returned.
    For i = 0 To Rows.Length - 1
      PosRow = Rows(i)
      Return PosRow
    Next

    Return Nothing

  End Function
  Private Function CancelList() As Boolean

    ' The trimmed result "ERROR" means the script failed. In that case the local tables are left
    ' as they are and False is returned.
    Dim ReturnValue As String = MAIN.Scripter.ExecuteScript( _
        "BS10_REP_SET_CANCEL", KopfRow.RefIdKopf, True).Trim

    If ReturnValue = "ERROR" Then Return False

    ' Clearing and then accepting changes leaves both tables empty with no pending changes before
    ' frmBS9 takes over.
    MAIN.Data.REPKopf.Clear()
    MAIN.Data.REPPos.Clear()
    MAIN.Data.REPKopf.AcceptChanges()
    MAIN.Data.REPPos.AcceptChanges()
    Return True

  End Function
  Private Function EndOfList() As Boolean

    ' Works the same way as CancelList, but runs the end script instead of the cancel script.
    Dim ReturnValue As String = MAIN.Scripter.ExecuteScript("BS10_REP_SET_END", KopfRow.RefIdKopf, True).Trim

    If ReturnValue = "ERROR" Then Return False

    MAIN.Data.REPKopf.Clear()
    MAIN.Data.REPPos.Clear()
    MAIN.Data.REPKopf.AcceptChanges()
    MAIN.Data.REPPos.AcceptChanges()
    Return True

  End Function

#End Region

End Class
