Imports DalleTro.Windows.Forms

Public Class frmBS15
#Region "Form events..."
    Friend Sub Proceed()
        RefreshSml()
        '
        ' Init Textfields...
        '
        txtLSNr.Text = ""
        '
        ' Set focus...
        '
        '
        ' Enable/Disable buttons...
        '
        EnableButtons()
        '
        ' Make me the front-most window...
        '
        If MAIN.ActiveWindow IsNot Me Then
            ' Assigned only when another window is currently active.
            MAIN.ActiveWindow = Me
        End If
        txtLSNr.Focus()
    End Sub

    ''' <summary>
    ''' Scanner input must always land in txtLSNr, so the list never keeps the focus.
    ''' </summary>
    Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
        '
        ' Move focus back to LS-Nr.-field because we want the user
        ' never to place it anywere else than in the TextBox...
        '
        txtLSNr.Focus()
    End Sub

    Private Sub txtLSNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLSNr.KeyDown
        '
        ' Allow the use of PgUp/PgDown/Up/Down to select between
        ' positions...
        '
        SelectPosition(e, smlPos)
    End Sub
    Private Sub txtTANr_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtLSNr.KeyPress
        '
        ' Process only when ENTER key was pressed...
        '
        If e.KeyChar <> ControlChars.Cr Then Exit Sub
        ' Marks Enter as handled so the character is not passed on to the TextBox.
        e.Handled = True
        '
        ' LS-Nr. is already captured, show an error and abort...
        '
        If IsAlreadyInList(txtLSNr.Text) Then
            DialogBox.Show(ML.GetTxt("Errors", "BS15Already"), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption"))
            MAIN.Logger.Log(LogType.Error, ProcessId.KO, String.Format("{0} [LS-Nr={1}]", ML.GetTxt("Errors", "BS60Already"), txtLSNr.Text))
            '
            ' Set focus and go back...
            '
            txtLSNr.SelectAll()
            txtLSNr.Focus()
            Exit Sub
        End If
        '
        ' Get all information... and update datastructure...
        '
        If LoadPos(txtLSNr.Text) Then
            '
            ' Ok, so letz update the small display...
            '
            RefreshSml()
            '
            ' Go down so that the last added position is visible...
            '
            smlPos.EnsureVisible(smlPos.Items.Count - 1)
            '
            ' Finally move focus back to edit field...
            '
            txtLSNr.Text = ""
            txtLSNr.Focus()
        Else
            '
            ' An error has occured, select the entry...
            '
            txtLSNr.SelectAll()
            txtLSNr.Focus()
        End If
        '
        ' Enable/Disable buttons...
        '
        EnableButtons()
    End Sub

    Private Sub btnCancelML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelML.Click
        '
        ' Back to menu, but before, cancel this captured LS...
        '
        If MAIN.Data.KOKopf.Count > 0 Then
            ' On failure the form stays open and the captured notes are kept.
            If CancelList() = False Then
                '
                ' Got problems, so leave the focus where it is...
                '
                txtLSNr.Focus()
                Exit Sub
            End If
        End If
        ' Reached only when there was nothing to cancel or the cancel succeeded.
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub
    ''' <summary>
    ''' btnOKML is enabled only while KOKopf has rows.
    ''' </summary>
    Private Sub btnOKML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOKML.Click
        '
        ' Proceed to scan articles...
        '
        MAIN.frmBS16.Proceed(True)
    End Sub
#End Region

#Region "Private methods..."
    ''' <summary>
    ''' Called after every scan attempt and in Proceed, so the button state follows the row count of
    ''' KOKopf.
    ''' </summary>
    Private Sub EnableButtons()
        '
        ' Button "btnOKML" shall only be enabled when something
        ' is in list...
        '
        btnOKML.Enabled = (MAIN.Data.KOKopf.Count > 0)
    End Sub

    Private Sub RefreshSml()
        '
        ' Refresh the smartlist with all already scanned LS-Numbers...
        '
        smlPos.BeginUpdate()
        smlPos.Items.Clear()
        ' Unsorted keeps table order, so the newest note is the last item, which
        ' EnsureVisible(Count - 1) relies on.
        smlPos.Items.Sorted = False
        ' The list is rebuilt from KOKopf on every call, so it always mirrors the data table.
        For Each DataRow As DtSt.KOKopfRow In MAIN.Data.KOKopf.Rows
            Dim SmlItem As New OpenNETCF.Windows.Forms.SmartListItem
            With SmlItem
                .Text = PaddSpaces(New Integer() {30}, New String() {DataRow.AuftragsNr})
            End With
            smlPos.Items.Add(SmlItem)
        Next
        smlPos.EndUpdate()
    End Sub

    ''' <summary>
    ''' Single quotes are doubled so the number cannot break the DataTable.Select filter; O'1
    ''' becomes AuftragsNr='O''1''.
    ''' </summary>
    Private Function IsAlreadyInList(ByVal LSNr As String) As Boolean
        '
        ' Return true if LS-Nr. is already in local list, else false...
        '
        Return MAIN.Data.KOKopf.Select(String.Format("AuftragsNr='{0}'", Replace(LSNr, "'", "''"))).Length > 0
    End Function

    ''' <summary>
    ''' On "ERROR" LoadPos is never assigned, so the function returns the Boolean default False.
    ''' </summary>
    Private Function LoadPos(ByVal LSNr As String) As Boolean
        '
        ' Tries to gather all information from the webservice about the Position
        ' and returns the according DataTables...
        '
        Dim ResultValues() As String  ' Result values as array of strings...
        Dim ScriptReply As String     ' Complete reply as string...

        '
        ' Get information from DB/WS...
        '
        ScriptReply = MAIN.Scripter.ExecuteScript("BS15_KO_GET_POS", New String() {LSNr}, "|", True).Trim()
        ' The reply is trimmed so trailing whitespace does not defeat the exact matches on
        ' "ERROR", "NOK1" and "NOK2".
        Select Case ScriptReply
            Case "ERROR"
                '
                ' Error while exec. script - this is already logged to logfile
                ' by logging module...
                '
            Case "NOK1"
                '
                ' LS-Nummer not found in database...
                '
                DialogBox.Show(ML.GetTxt("Errors", "BS15NotFound"), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption"))
                MAIN.Logger.Log(LogType.Error, ProcessId.KO, String.Format("{0} [LS-Nr={1}]", ML.GetTxt("Errors", "BS15NotFound"), LSNr))
                LoadPos = False
            Case "NOK2"
                '
                ' LS-Nummer found, but status is not correct for scanning...
                '
                DialogBox.Show(ML.GetTxt("Errors", "BS15Status"), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption"))
                MAIN.Logger.Log(LogType.Error, ProcessId.KO, String.Format("{0} [LS-Nr={1}]", ML.GetTxt("Errors", "BS15Status"), LSNr))
                LoadPos = False
            Case Else
                '
                ' Result of Webservice is ok, so there must be
                ' two datasets (KOKopf & KOPos)...
                '
                ' These two datasets are seperated by a | and will be splitted
                ' into an array of 2...
                '
                ResultValues = ScriptReply.Split("|"c)

                ' A valid reply has exactly one "|": the header CSV (KOKopf) before it and the
                ' position CSV (KOPos) after it.
                If ResultValues.Length <> 2 Then
                    ' To few or to many replys...
                    DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply") & " (BS00_LOGIN_GET_LOGIN)", DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption"))
                    LoadPos = False
                Else
                    '
                    ' Now with the correct numer of datasets the datasets will
                    ' be converted into the dataset...
                    '
                    If ConvertCSV(ResultValues(0), MAIN.Data.KOKopf) Is Nothing Then
                        '
                        ' Error while merging CSV into dataset...
                        '
                        LoadPos = False
                    Else
                        If ConvertCSV(ResultValues(1), MAIN.Data.KOPos) Is Nothing Then
                            '
                            ' Error while merging CSV into dataset...
                            '
                            MAIN.Data.KOKopf.RejectChanges()
                            MAIN.Data.KOPos.RejectChanges()
                            LoadPos = False
                        Else
                            ' Changes are accepted only once both CSV parts have been merged.
                            MAIN.Data.KOKopf.AcceptChanges()
                            MAIN.Data.KOPos.AcceptChanges()
                            LoadPos = True
                        End If
                    End If
                End If
        End Select
    End Function
    ''' <summary>
    ''' Precondition: KOKopf must hold at least one row; the caller checks this, because with an
    ''' empty table there is no trailing ";" to remove. Any reply except "ERROR" counts as success
    ''' and clears both local tables.
    ''' </summary>
    Private Function CancelList() As Boolean
        '
        ' Cancels all captured documents in the local list...
        '
        Dim ScriptReply As String                       ' Complete reply as string...
        Dim AllDocs As New System.Text.StringBuilder    ' String with all Doc-Indexes found in internal KOKopf-datatable...

        ' Builds a ";"-separated list of RefIdKopf values, for example "17;42" for two captured
        ' notes.
        For Each dRow As DtSt.KOKopfRow In MAIN.Data.KOKopf
            '
            ' Prepare a buffer with all used document indexes to be passed 
            ' to the cancel function
            '
            AllDocs.Append(dRow.RefIdKopf)
            AllDocs.Append(";")
        Next
        '
        ' Remove last ";"...
        '
        AllDocs.Remove(AllDocs.Length - 1, 1)
        '
        ' Cancel the complete document...
        '
        ScriptReply = MAIN.Scripter.ExecuteScript("BS15_KO_SET_CANCEL", AllDocs.ToString, True).Trim()

        ' Only "ERROR" keeps the local data, so the user can retry cancelling from this screen.
        Select Case ScriptReply
            Case "ERROR"    ' Error while exec. script - this is already logged to logfile by logging module...
                Return False
            Case Else
                '
                ' Set global data to zero...
                '
                MAIN.Data.KOKopf.Clear()
                MAIN.Data.KOPos.Clear()
                MAIN.Data.KOKopf.AcceptChanges()
                MAIN.Data.KOPos.AcceptChanges()
                Return True
        End Select
    End Function
#End Region
End Class
