''' <summary>
''' Lets the user browse and edit settings stored as attributes of the top-level elements of an XML
''' configuration file. Proceed loads the file into a new Configer and fills the group list with
''' element names. Picking a group lists its attributes as name/value rows, and picking a row loads
''' its value into the text box. Typing changes only the in-memory document and enables the save
''' button, whose Enabled state serves as the unsaved-changes flag. SaveChanges writes the file and
''' reloads Cfg, and leaving through Cancel or Status asks before saving.
''' </summary>
Public Class frmSetup

    ''' <summary>
    ''' Stays Nothing until Proceed runs; each call replaces it, so in-memory edits from an earlier
    ''' visit are dropped.
    ''' </summary>
    Dim Configer As DalleTro.Configuration.Configer

    Friend Sub Proceed()
        frmLastSetup = Me
        ' Cleared before the group selection below fires its events, so the screen starts with no
        ' pending changes.
        btnSaveML.Enabled = False
        cbxGroup.Items.Clear()
        lvwParameterML.Items.Clear()
        Configer = New DalleTro.Configuration.Configer(Cfg.FileName, Cfg.GeneralSection)
        Configer.Load()
        Dim xmnGroup As Xml.XmlNode
        For Each xmnGroup In Configer.Document.DocumentElement.ChildNodes
            cbxGroup.Items.Add(xmnGroup.Name)
        Next
        ' Setting the index raises SelectedIndexChanged, which fills the list view, so the focus
        ' check below sees the first group's rows.
        If cbxGroup.Items.Count > 0 Then cbxGroup.SelectedIndex = 0
        txtValue.Enabled = False
        If Not ActiveWindow Is Me Then ActiveWindow = Me
        If lvwParameterML.Items.Count > 0 Then
            lvwParameterML.Focus()
        Else
            cbxGroup.Focus()
        End If
    End Sub

    Private Sub cbxGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxGroup.SelectedIndexChanged
        lvwParameterML.Items.Clear()
        If cbxGroup.SelectedIndex = -1 Then

        Else
            lvwParameterML.Items.Clear()
            Dim xmnGroup As Xml.XmlNode
            For Each xmnGroup In Configer.Document.DocumentElement.ChildNodes
                ' Exit For means only the first element with this name is listed, even when the
                ' combo shows duplicate names.
                If xmnGroup.Name = cbxGroup.Text Then
                    Dim xmnParam As Xml.XmlAttribute
                    For Each xmnParam In xmnGroup.Attributes
                        lvwParameterML.Items.Add(New ListViewItem(New String() {xmnParam.Name, xmnParam.Value}))
                    Next
                    Exit For
                End If
            Next
        End If
        DockColumns(lvwParameterML, 1)
    End Sub

    Private Sub lvwParameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwParameterML.SelectedIndexChanged
        If lvwParameterML.SelectedIndices.Count = 0 Then
            txtValue.Enabled = False
            txtValue.Text = ""
        Else
            ' PrinterSN can always be edited; any other value only when DummyValues is set or
            ' UserID matches "admin" in any letter case.
            If lvwParameterML.Items(lvwParameterML.SelectedIndices(0)).Text = "PrinterSN" Then
                txtValue.Enabled = True
            Else
                txtValue.Enabled = (DummyValues Or UserID.ToUpper = "ADMIN")
            End If
            ' This raises TextChanged, but that handler returns because the text box lacks focus,
            ' so selecting a row never marks changes.
            txtValue.Text = Configer(lvwParameterML.Items(lvwParameterML.SelectedIndices(0)).Text, cbxGroup.Text)
        End If
    End Sub

    Private Sub txtValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.GotFocus
        SIP.Enabled = True
    End Sub

    Private Sub txtValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.LostFocus
        SIP.Enabled = False
    End Sub

    Private Sub txtValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged
        If Not txtValue.Focused Then Exit Sub
        ' Changes only the loaded document; the file on disk changes only in SaveChanges.
        Configer(lvwParameterML.Items(lvwParameterML.SelectedIndices(0)).Text, cbxGroup.Text) = txtValue.Text
        btnSaveML.Enabled = True
        lvwParameterML.Items(lvwParameterML.SelectedIndices(0)).SubItems(1).Text = txtValue.Text

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelML.Click
        ' Cancel still offers to keep pending edits before returning to the menu.
        SaveChanges(True)
        MAIN.frmMenu.Proceed()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        SaveChanges(False)
    End Sub

    Private Sub btnStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStatusML.Click
        SaveChanges(True)
        MAIN.frmStatus.Proceed()
    End Sub

    Private Sub SaveChanges(ByVal Ask As Boolean)
        If Not btnSaveML.Enabled Then Exit Sub
        ' Cleared before asking, so answering No discards the prompt for these edits until the
        ' next change.
        btnSaveML.Enabled = False
        If Ask Then
            If DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Questions", "SetupSave", ""), DalleTro.Windows.Forms.DialogBox.BtnCombination.YesNo, DalleTro.Windows.Forms.Icons.Question, DalleTro.Windows.Forms.Sounds.Question, ML.GetTxt("Questions", "SetupSaveCaption", ""), 0, Nothing) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        End If
        Try
            Configer.Save()
            ' Cfg reads the saved file, so that edits declined later in this visit never reach it.
            Cfg.Load()
            ServerWatcher.IP = IP
            Scripter.URL = URL
        Catch ex As Exception
            ' Restored on failure so the user can retry the save.
            btnSaveML.Enabled = True
            DalleTro.Windows.Forms.DialogBox.Show(ex.Message, DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""))
        End Try
    End Sub

End Class
