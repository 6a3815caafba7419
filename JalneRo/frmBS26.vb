Imports DalleTro.Windows.Forms

Public Class frmBS26

#Region "private members"

    ''' <summary>
    ''' Header list row
    ''' </summary>
    Private KopfRow As DtSt.VEKopfRow

    ''' <summary>
    ''' Position list row
    ''' </summary>
    Private PosRow As DtSt.VEPosRow

    ''' <summary>
    ''' Sub-position list
    ''' </summary>
    Private dtSubPos As DtSt.VESubPosDataTable

    ''' <summary>
    ''' remembers the transguid used in case additional S/N had to be gathered
    ''' </summary>
    Private TransGuid As String

#End Region


#Region "public methods"

    ''' <summary>
    ''' this sub is called to switch to this window
    ''' it displays the data of an article and its sub-articles
    ''' </summary>
    ''' <param name="PosRow">the list row containing the article data to be displayed</param>
    ''' <param name="SN">a S/N that has to be used as default to prefill this window with one S/N already</param>
    Friend Sub Proceed(ByVal PosRow As DtSt.VEPosRow, ByVal SN As String)
        Me.PosRow = PosRow
        Me.KopfRow = MAIN.Data.VEKopf(0)
        ' A new position starts with an empty serial table and no guid, so neither serials nor a
        ' pending guid carry over from the previous line.
        Me.dtSubPos = New DtSt.VESubPosDataTable
        Me.TransGuid = ""

        'S/N is not necessary
        '-------------------- 
        If PosRow.SNPflicht <> "1" Then

            'redirect to next window
            '-----------------------
            MAIN.frmBS27.Proceed(PosRow)
            ' Positions without serial duty skip this screen entirely and none of its labels are
            ' filled.
            Exit Sub

        End If


        'fill header info
        '-----------------
        Me.lblAuf.Text = Me.KopfRow.AuftragsNr

        'fill position info
        '------------------
        Me.lblArtNr.Text = Me.PosRow.ArtikelNr
        Me.lblArtBez1.Text = MAIN.ReplaceAmpersand(Me.PosRow.ArtikelBez1)
        Me.lblArtBez2.Text = MAIN.ReplaceAmpersand(Me.PosRow.ArtikelBez2)
        Me.lblOffMge.Text = String.Format("{0} {1}", MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"), Me.PosRow.BME)

        'fill sn listbox
        '---------------
        Me.lstSn.Items.Clear()
        If Not String.IsNullOrEmpty(SN) Then
            ' The prefilled serial needs no duplicate check because the table was just emptied.
            Me.dtSubPos.AddVESubPosRow(Now.ToString("yyyy-MM-dd HH:mm:ss"), SN)
            Me.dtSubPos.AcceptChanges()
            Me.lstSn.Items.Add(SN)
        End If
        ' The count label shows scanned serials over open amount, e.g. two scans against an open
        ' amount of 5 give "2/5".
        Me.UpdateMgeInfo()


        'active mask and set focus
        '-------------------------
        Me.txtSn.Text = ""
        If Not MAIN.ActiveWindow Is Me Then
            MAIN.ActiveWindow = Me
        End If
        Me.txtSn.Focus()

    End Sub


    ''' <summary>
    ''' this sub is called to switch to this window
    ''' it's called by a sub-window
    ''' data already selected must not be reset
    ''' </summary>
    Friend Sub Proceed()
        ' Returning from a sub-window keeps the scanned list, the guid and the labels as they
        ' were.
        If Not MAIN.ActiveWindow Is Me Then
            MAIN.ActiveWindow = Me
        End If
        Me.txtSn.Focus()
    End Sub


#End Region


#Region "private methods"

    ''' <summary>
    ''' Sicherstellen, dass das Text-Fenster keinen Cursor hat
    ''' </summary>
    ''' <param name="sender">txtSn</param>
    ''' <param name="e">GotFocus</param>
    ''' <remarks>Handled events</remarks>
    Private Sub txtSn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSn.GotFocus
        ' Selecting all on focus lets the next scan replace the previous entry instead of
        ' appending to it.
        Me.txtSn.SelectAll()
    End Sub


    ''' <summary>
    ''' Code einlesen und validieren
    ''' </summary>
    ''' <param name="sender">txtSn</param>
    ''' <param name="e">KeyPress</param>
    ''' <remarks>Handled events</remarks>
    Private Sub txtSn_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSn.KeyPress

        'check keypress 'ENTER'
        '----------------------
        If Not e.KeyChar = Chr(Keys.Enter) Then Exit Sub
        ' Marking Enter as handled keeps the key from reaching the text box as input.
        e.Handled = True

        'empty?
        '------
        If Me.txtSn.Text = "" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS26Empty"), , ML.GetTxt("Errors", "Caption"))
            MAIN.Logger.Log(LogType.Error, ProcessId.VE, ML.GetTxt("Errors", "BS26Empty") & " [ArtNr=" & Me.PosRow.ArtikelNr & "]")
            Me.txtSn.SelectAll()
            Me.txtSn.Focus()
            Exit Sub
        End If

        'gather S/N from scanned value
        '-----------------------------
        Dim liste As List(Of String) = Me.GetSerials(Me.txtSn.Text)
        ' Nothing covers every rejection, including a script "ERROR" that shows no message. The
        ' text stays selected so the next scan overwrites it.
        If liste Is Nothing Then
            Me.txtSn.SelectAll()
            Me.txtSn.Focus()
            Exit Sub
        End If

        'check if any S/N is already part of the list
        '--------------------------------------------
        For Each sn As String In liste
            ' Every serial is checked before any is added, so a code holding several serials is
            ' taken either completely or not at all.
            If Me.IsAlreadyInList(sn) Then
                DialogBox.Show(ML.GetTxt("Errors", "BS26Double"), , ML.GetTxt("Errors", "Caption"))
                MAIN.Logger.Log(LogType.Error, ProcessId.VE, ML.GetTxt("Errors", "BS26Double") & " [ArtNr=" & Me.PosRow.ArtikelNr & ", S/N=" & Me.txtSn.Text & "]")
                Me.txtSn.SelectAll()
                Me.txtSn.Focus()
                Exit Sub
            End If
        Next

        'add the new S/Ns to the list
        '----------------------------
        For Each sn As String In liste

            'store in the list
            '-----------------
            Me.dtSubPos.AddVESubPosRow(Now.ToString("yyyy-MM-dd HH:mm:ss"), sn)
            Me.dtSubPos.AcceptChanges()

            'and show it in the S/N list
            '---------------------------
            Me.lstSn.Items.Add(sn)
        Next

        'reset article amount
        '--------------------
        Me.UpdateMgeInfo()

        ' The box is cleared only after the serials were accepted. On any rejection the entry
        ' stays selected.
        Me.txtSn.Text = ""
        Me.txtSn.Focus()

    End Sub


    ''' <summary>
    ''' click to menu item back (on mobile label print) changes to the previous window
    ''' </summary>
    ''' <param name="sender">btnBackML</param>
    ''' <param name="e">Click</param>
    ''' <remarks>Handled events</remarks>
    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS25.Proceed(False)
    End Sub


    ''' <summary>
    ''' click to menu item label print (on mobile label print) changes to the label print window
    ''' </summary>
    ''' <param name="sender">btnSNML</param>
    ''' <param name="e">Click</param>
    ''' <remarks>Handled events</remarks>
    Private Sub btnSNML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSNML.Click
        MAIN.frmBS26a.Proceed(Me.PosRow)
    End Sub


    ''' <summary>
    ''' click to menu item save to packliste
    ''' </summary>
    ''' <param name="sender">btnSaveML</param>
    ''' <param name="e">Click</param>
    ''' <remarks>Handled events</remarks>
    Private Sub btnSaveML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        'save packliste
        '--------------
        If Me.Save Then
            ' The screen changes only after the booking succeeded. On failure the scanned list
            ' stays for another attempt.
            MAIN.frmBS25.Proceed(True)
        End If
    End Sub


    ''' <summary>
    ''' checks if the S/N already is in the dataset
    ''' </summary>
    ''' <param name="SN">S/N to be checked</param>
    ''' <returns>true on success</returns>
    Private Function IsAlreadyInList(ByVal SN As String) As Boolean

        ' Single quotes are doubled because the serial is embedded in a DataTable filter
        ' expression; a serial with an apostrophe would otherwise end the string literal and make
        ' Select throw.
        Return dtSubPos.Select("SN='" & Replace(SN, "'", "''") & "'").Length > 0

    End Function


    ''' <summary>
    ''' reads the requested amount from the position data list and puts it with the current S/N count to the label below the S/N list
    ''' </summary>
    Private Sub UpdateMgeInfo()
        '   - fill lblMenge.Text (1/1) (actual / requested sn)
        '----------------------------
        Me.lblMenge.Text = String.Format("{0}/{1}", dtSubPos.Count.ToString, MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"))

    End Sub


    ''' <summary>
    ''' read S/N from a scanned code
    ''' </summary>
    ''' <param name="Code">the scanned code</param>
    ''' <returns>the decoded S/N</returns>
    Private Function GetSerials(ByVal Code As String) As List(Of String)
        Dim SnItem As DtSt.VESubPosRow
        Dim s As String
        Dim snList As List(Of String)
        ' This local table shadows the form's dtSubPos. Decoded rows land in a scratch table, and
        ' only their serials are returned; the form's list is filled by the caller.
        Dim dtSubPos As DtSt.VESubPosDataTable
        Dim values As Dictionary(Of String, String)
        Dim SN, ArtNr As String

        'call script
        '-----------
        s = MAIN.Scripter.ExecuteScript("BS26_VE_GET_SN", New String() {Code, PosRow.ArtikelNr}, "|", True).Trim

        'error check
        '-----------
        If s = "ERROR" Then

            'internal error
            '--------------
            Return Nothing

        Else

            'evaluate result    
            '---------------
            snList = New List(Of String)

            ' An empty script answer means the server did not resolve the code. The code is then
            ' parsed locally as a label, and if the parser rejects it, the raw scanned text itself
            ' is used as the serial.
            If s = "" Then

                SN = Code
                ArtNr = Nothing

                'sn-ean has to be parsed (gs1-code)
                '----------------------------------
                values = MAIN.ArtikelEtikettParser.ParseCode(Code, True, ProcessId.VE)

                'if EAN was rejected, given code probebly is expressed as human-readable text
                '----------------------------------------------------------------------------
                If Not values Is Nothing Then
                    ' A parsed label replaces the raw scan with its SN and supplies the article
                    ' number to check against this line.
                    SN = values("SN")
                    ArtNr = values("ARTNR")
                End If

                'if ArtNr differs -> Error
                '-------------------------
                If Not String.IsNullOrEmpty(ArtNr) AndAlso ArtNr <> Me.PosRow.ArtikelNr Then
                    ' Only a label whose article number differs from this line is rejected. A code
                    ' without an article number passes.
                    DialogBox.Show(ML.GetTxt("Errors", "BS22Art"), , ML.GetTxt("Errors", "Caption"))
                    MAIN.Logger.Log(LogType.Error, ProcessId.VE, ML.GetTxt("Errors", "BS22Art") & " [S/N=" & SN & "]")

                    Return Nothing

                End If

                snList.Add(SN)
                Return snList

            ElseIf s = "NOK1" Then

                ' The script answer "NOK1" rejects the scanned code for this article.
                DialogBox.Show(ML.GetTxt("Errors", "BS26ArtNr"), , ML.GetTxt("Errors", "Caption"))
                MAIN.Logger.Log(LogType.Error, ProcessId.VE, ML.GetTxt("Errors", "BS26ArtNr") & " [ArtNr=" & Me.PosRow.ArtikelNr & ", SSCC=" & Code & "]")
                Me.txtSn.SelectAll()
                Me.txtSn.Focus()

                Return Nothing

            Else

                'convert result to dataset
                '-------------------------
                dtSubPos = New DtSt.VESubPosDataTable
                ' A failed CSV conversion is treated like a script error: Nothing is returned and
                ' no serial is added.
                If MAIN.ConvertCSV(s, dtSubPos) Is Nothing Then Return Nothing
                dtSubPos.AcceptChanges()

                'convert dataset to list
                '-----------------------
                For Each SnItem In dtSubPos
                    snList.Add(SnItem.SN)
                Next

                Return snList

            End If

        End If

    End Function


    ''' <summary>
    '''  Script für Einzelpalette ausführen
    ''' </summary>
    ''' <remarks>called by menu</remarks>
    Private Function Save() As Boolean
        Dim result As String

        'Set TransGuid
        '-------------
        If Me.TransGuid = "" Then Me.TransGuid = PocketGuid.StringGuid

        'change settings
        '---------------
        Dim oldWeol As Boolean = MAIN.CsvAdapter.WindowsEndOfLine
        ' The shared CSV adapter's line-ending setting is switched off only for this conversion
        ' and restored right after, so other users of MAIN.CsvAdapter keep their own setting.
        MAIN.CsvAdapter.WindowsEndOfLine = False

        'convert table to CSV
        '--------------------
        Dim CSV As String = MAIN.CsvAdapter.TableToCSV(dtSubPos)

        'reset settings
        '--------------
        MAIN.CsvAdapter.WindowsEndOfLine = oldWeol


        'Alle Pos buchen
        '---------------
        result = MAIN.Scripter.ExecuteScript("BS26_VE_SET_POS", New String() {Me.KopfRow.RefIdKopf, PosRow.RefIdPos, CSV, Me.TransGuid}, "|", True).Trim

        If result = "ERROR" Then Return False

        ' The guid is cleared only after a successful booking. After "ERROR" it is kept, so a
        ' retry of the same list sends the same guid.
        Me.TransGuid = ""
        Return True
    End Function

#End Region

End Class
