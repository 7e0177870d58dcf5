' Edits a list of thread entries that is kept as two lists matched by position: content holds the
' txtgwi… fields and content2 the txtgwa… fields, each row being twelve strings with the name at 0
' and the txtgwtyp index at 11. Every field's Leave event sets the shared flag changed, and
' KeyPress turns a typed comma into a period. Picking another entry in lstgewinde, or pressing the
' save button, writes the boxes into row oldindex, or inserts a new pair of rows at newpos when
' newpos is not -1, and then calls save_gewinde. newpos is set back to -1 after each insert, so
' the next save edits a row in place.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The edits are written into the previous row at oldindex before anything else happens. The
    ''' reload at the end runs whether the user answered Yes or No, and even when nothing changed.
    ''' A save rebuilds the list without a selection, so the chosen entry is selected again.
    ''' </summary>
    Private Sub lstgewinde_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstgewinde.SelectedIndexChanged
        ' changed is only ever set to True in this part of the form, by the Leave handlers below,
        ' so the prompt appears after focus has left any field, even if its text is the same as
        ' before.
        If changed = True Then
            ' Captured before the prompt because the steps below change the selection; gewählt is
            ' the entry just clicked, while oldindex still points at the row whose fields are in
            ' the boxes.
            Dim gewählt As Integer = lstgewinde.SelectedIndex
            ' On No, content and content2 are left as they were and newpos keeps any pending
            ' insert position.
            If MsgBox("Save Changes?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' newpos -1 means the boxes belong to the existing row oldindex; any other value
                ' is the index at which a new entry is inserted.
                If newpos.Equals(-1) Then
                    ' A row equal to the integer 0 stands for an entry with no row, so nothing is
                    ' written and the list text stays, but save_gewinde below still runs.
                    If content(oldindex).Equals(0) Then

                    Else
                        'Metrisch Edit
                        content(oldindex)(0) = txtgwname.Text 'Bezeichnung
                        content(oldindex)(1) = txtgwisteigung.Text 'Isteigung
                        content(oldindex)(2) = txtgwikernlochdurchmesser.Text 'IKernlochdurchmesser
                        content(oldindex)(3) = txtgwitolleranzinnen.Text 'ITolleranzInnen
                        content(oldindex)(4) = txtgwiaußeninnen.Text 'IAußenInnen
                        content(oldindex)(5) = txtgwikerninnen.Text 'IKernInnen
                        content(oldindex)(6) = txtgwiflankeninnen.Text 'IFlankeInnen
                        content(oldindex)(7) = txtgwitolleranzaußen.Text 'ITolleranzAussen
                        content(oldindex)(8) = txtgwiaußenaußen.Text 'IAussenAussen
                        content(oldindex)(9) = txtgwikernaußen.Text 'IKernAussen
                        content(oldindex)(10) = txtgwiflankenaußen.Text 'IFlankeAussen
                        ' The Integer SelectedIndex is stored as its text, e.g. 2 becomes "2", and
                        ' -1 when nothing is picked in txtgwtyp.
                        content(oldindex)(11) = txtgwtyp.SelectedIndex

                        ''Americanisch Edit
                        ' A thread without a partner line has no second row to write into.
                        If Not content2(oldindex).Equals(0) Then
                        content2(oldindex)(0) = txtgwname.Text 'Bezeichnung
                        content2(oldindex)(1) = txtgwasteigung.Text 'Isteigung
                        content2(oldindex)(2) = txtgwakernlochdurchmesser.Text 'IKernlochdurchmesser
                        content2(oldindex)(3) = txtgwatolleranzinnen.Text 'ITolleranzInnen
                        content2(oldindex)(4) = txtgwaaußeninnen.Text 'IAußenInnen
                        content2(oldindex)(5) = txtgwakerninnen.Text 'IKernInnen
                        content2(oldindex)(6) = txtgwaflankeninnen.Text 'IFlankeInnen
                        content2(oldindex)(7) = txtgwatolleranzaußen.Text 'ITolleranzAussen
                        content2(oldindex)(8) = txtgwaaußenaußen.Text 'IAussenAussen
                        content2(oldindex)(9) = txtgwakernaußen.Text 'IKernAussen
                        content2(oldindex)(10) = txtgwaflankenaußen.Text 'IFlankeAussen
                        ' The type is copied from the row just written rather than read from
                        ' txtgwtyp again, so both rows carry the same value.
                        content2(oldindex)(11) = content(oldindex)(11)
                        End If


                        ' Only the visible text at oldindex changes here; the insert branch adds
                        ' no list item directly.
                        lstgewinde.Items(oldindex) = txtgwname.Text
                    End If
                Else
                    ' New String(11) gives twelve slots, 0 to 11; every block in this file uses
                    ' the same positions, so a new field has to be added to all of them.
                    Dim neu As String() = New String(11) {}
                    Dim neu2 As String() = New String(11) {}
                    'Metrisch Edit
                    neu(0) = txtgwname.Text 'Bezeichnung
                    neu(1) = txtgwisteigung.Text 'Isteigung
                    neu(2) = txtgwikernlochdurchmesser.Text 'IKernlochdurchmesser
                    neu(3) = txtgwitolleranzinnen.Text 'ITolleranzInnen
                    neu(4) = txtgwiaußeninnen.Text 'IAußenInnen
                    neu(5) = txtgwikerninnen.Text 'IKernInnen
                    neu(6) = txtgwiflankeninnen.Text 'IFlankeInnen
                    neu(7) = txtgwitolleranzaußen.Text 'ITolleranzAussen
                    neu(8) = txtgwiaußenaußen.Text 'IAussenAussen
                    neu(9) = txtgwikernaußen.Text 'IKernAussen
                    neu(10) = txtgwiflankenaußen.Text 'IFlankeAussen
                    neu(11) = txtgwtyp.SelectedIndex


                    ''Americanisch Edit
                    neu2(0) = txtgwname.Text 'Bezeichnung
                    neu2(1) = txtgwasteigung.Text 'Isteigung
                    neu2(2) = txtgwakernlochdurchmesser.Text 'IKernlochdurchmesser
                    neu2(3) = txtgwatolleranzinnen.Text 'ITolleranzInnen
                    neu2(4) = txtgwaaußeninnen.Text 'IAußenInnen
                    neu2(5) = txtgwakerninnen.Text 'IKernInnen
                    neu2(6) = txtgwaflankeninnen.Text 'IFlankeInnen
                    neu2(7) = txtgwatolleranzaußen.Text 'ITolleranzAussen
                    neu2(8) = txtgwaaußenaußen.Text 'IAussenAussen
                    neu2(9) = txtgwakernaußen.Text 'IKernAussen
                    neu2(10) = txtgwaflankenaußen.Text 'IFlankeAussen
                    neu2(11) = txtgwtyp.SelectedIndex

                    ' Both rows go in at the same index, keeping content and content2 aligned; a
                    ' new entry always gets a second row here, even when every txtgwa… box is
                    ' empty.
                    content.Insert(newpos, neu)
                    content2.Insert(newpos, neu2)
                    ' The insert pushes later entries down by one. With newpos 2 and the user
                    ' clicking entry 3, the clicked entry is now 4; clicking entry 2 also moves it
                    ' to 3, while clicking entry 1 leaves gewählt at 1.
                    If newpos <= gewählt Then gewählt = gewählt + 1
                    ' Reset so that the next save writes into an existing row instead of inserting
                    ' again.
                    newpos = -1
                End If
                save_gewinde()
                ' When this changes the index, SelectedIndexChanged fires again and re-enters this
                ' handler before this call finishes; whatever changed holds then decides whether
                ' the prompt is shown a second time.
                lstgewinde.SelectedIndex = gewählt
            End If
        End If
        ' The guard skips load_gewinde while no entry is selected, when SelectedIndex is -1.
        If lstgewinde.SelectedIndex > -1 Then load_gewinde()
    End Sub

    Private Sub cmbgewnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgewnew.Click
        lock_gewinde()
        unlock_gewinde()
        ' The three fields are set before Show, so they are in place when frmneu opens;
        ' selectedindex is -1 when nothing is selected. Show does not wait for frmneu to close, so
        ' this handler returns at once.
        frmneu.activetab = "thd"
        frmneu.selectedindex = lstgewinde.SelectedIndex
        frmneu.listcount = lstgewinde.Items.Count
        frmneu.Show()
    End Sub

    Private Sub cmbgewdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgewdelete.Click
        delete_gewinde()
    End Sub

    Private Sub cmbgewsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgewsave.Click

        ' Same writing as in the list handler, but with no prompt, no check of changed and no
        ' check of content(oldindex) for 0.
        If newpos.Equals(-1) Then
            'Metrisch Edit
            content(oldindex)(0) = txtgwname.Text 'Bezeichnung
            content(oldindex)(1) = txtgwisteigung.Text 'Isteigung
            content(oldindex)(2) = txtgwikernlochdurchmesser.Text 'IKernlochdurchmesser
            content(oldindex)(3) = txtgwitolleranzinnen.Text 'ITolleranzInnen
            content(oldindex)(4) = txtgwiaußeninnen.Text 'IAußenInnen
            content(oldindex)(5) = txtgwikerninnen.Text 'IKernInnen
            content(oldindex)(6) = txtgwiflankeninnen.Text 'IFlankeInnen
            content(oldindex)(7) = txtgwitolleranzaußen.Text 'ITolleranzAussen
            content(oldindex)(8) = txtgwiaußenaußen.Text 'IAussenAussen
            content(oldindex)(9) = txtgwikernaußen.Text 'IKernAussen
            content(oldindex)(10) = txtgwiflankenaußen.Text 'IFlankeAussen
            ' Written before content2 is handled, because the type at position 11 of the second
            ' row is copied from here.
            content(oldindex)(11) = txtgwtyp.SelectedIndex


            ' With no second row for this entry, one is made only if txtgwasteigung,
            ' txtgwakernlochdurchmesser or txtgwatolleranzinnen has text; with all three empty
            ' nothing is added, even if other txtgwa… boxes are filled.
            If content2(oldindex).Equals(0) Then
                ' And evaluates all three tests; e.g. "", "" and "1" fails the empty test, so the
                ' Else branch builds the row.
                If txtgwasteigung.Text.Equals("") And txtgwakernlochdurchmesser.Text.Equals("") And txtgwatolleranzinnen.Text.Equals("") Then

                Else

                    Dim neu2 As String() = New String(11) {}
                    ''Americanisch Edit
                    neu2(0) = txtgwname.Text 'Bezeichnung
                    neu2(1) = txtgwasteigung.Text 'Isteigung
                    neu2(2) = txtgwakernlochdurchmesser.Text 'IKernlochdurchmesser
                    neu2(3) = txtgwatolleranzinnen.Text 'ITolleranzInnen
                    neu2(4) = txtgwaaußeninnen.Text 'IAußenInnen
                    neu2(5) = txtgwakerninnen.Text 'IKernInnen
                    neu2(6) = txtgwaflankeninnen.Text 'IFlankeInnen
                    neu2(7) = txtgwatolleranzaußen.Text 'ITolleranzAussen
                    neu2(8) = txtgwaaußenaußen.Text 'IAussenAussen
                    neu2(9) = txtgwakernaußen.Text 'IKernAussen
                    neu2(10) = txtgwaflankenaußen.Text 'IFlankeAussen
                    ' Takes the type written into the first row above, so both rows agree.
                    neu2(11) = content(oldindex)(11)
                    ' Replaces the 0 entry at oldindex in place, so content2 keeps the same count
                    ' as content.
                    content2(oldindex) = neu2
                End If

            Else
                ''Americanisch Edit
                content2(oldindex)(0) = txtgwname.Text 'Bezeichnung
                content2(oldindex)(1) = txtgwasteigung.Text 'Isteigung
                content2(oldindex)(2) = txtgwakernlochdurchmesser.Text 'IKernlochdurchmesser
                content2(oldindex)(3) = txtgwatolleranzinnen.Text 'ITolleranzInnen
                content2(oldindex)(4) = txtgwaaußeninnen.Text 'IAußenInnen
                content2(oldindex)(5) = txtgwakerninnen.Text 'IKernInnen
                content2(oldindex)(6) = txtgwaflankeninnen.Text 'IFlankeInnen
                content2(oldindex)(7) = txtgwatolleranzaußen.Text 'ITolleranzAussen
                content2(oldindex)(8) = txtgwaaußenaußen.Text 'IAussenAussen
                content2(oldindex)(9) = txtgwakernaußen.Text 'IKernAussen
                content2(oldindex)(10) = txtgwaflankenaußen.Text 'IFlankeAussen
                ' Copies the type from the first row, as in the creating branch above.
                content2(oldindex)(11) = content(oldindex)(11)
            End If
        Else
            ' For a new entry both rows are always built and inserted, unlike the edit branch,
            ' which may skip the second row.
            Dim neu As String() = New String(11) {}
            Dim neu2 As String() = New String(11) {}
            'Metrisch Edit
            neu(0) = txtgwname.Text 'Bezeichnung
            neu(1) = txtgwisteigung.Text 'Isteigung
            neu(2) = txtgwikernlochdurchmesser.Text 'IKernlochdurchmesser
            neu(3) = txtgwitolleranzinnen.Text 'ITolleranzInnen
            neu(4) = txtgwiaußeninnen.Text 'IAußenInnen
            neu(5) = txtgwikerninnen.Text 'IKernInnen
            neu(6) = txtgwiflankeninnen.Text 'IFlankeInnen
            neu(7) = txtgwitolleranzaußen.Text 'ITolleranzAussen
            neu(8) = txtgwiaußenaußen.Text 'IAussenAussen
            neu(9) = txtgwikernaußen.Text 'IKernAussen
            neu(10) = txtgwiflankenaußen.Text 'IFlankeAussen
            neu(11) = txtgwtyp.SelectedIndex


            ''Americanisch Edit
            neu2(0) = txtgwname.Text 'Bezeichnung
            neu2(1) = txtgwasteigung.Text 'Isteigung
            neu2(2) = txtgwakernlochdurchmesser.Text 'IKernlochdurchmesser
            neu2(3) = txtgwatolleranzinnen.Text 'ITolleranzInnen
            neu2(4) = txtgwaaußeninnen.Text 'IAußenInnen
            neu2(5) = txtgwakerninnen.Text 'IKernInnen
            neu2(6) = txtgwaflankeninnen.Text 'IFlankeInnen
            neu2(7) = txtgwatolleranzaußen.Text 'ITolleranzAussen
            neu2(8) = txtgwaaußenaußen.Text 'IAussenAussen
            neu2(9) = txtgwakernaußen.Text 'IKernAussen
            neu2(10) = txtgwaflankenaußen.Text 'IFlankeAussen
            neu2(11) = txtgwtyp.SelectedIndex

            ' Inserted at newpos like the list handler, but nothing reselects an entry afterwards.
            content.Insert(newpos, neu)
            content2.Insert(newpos, neu2)
            newpos = -1
        End If
        ' Runs after every branch, including when no second row was created.
        save_gewinde()
    End Sub

    Private Sub cmbgewreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgewreset.Click
        ' Only load_gewinde is called; nothing from the boxes is written into content or content2
        ' first, so edits since the last save are not stored.
        load_gewinde()
    End Sub

    ''' <summary>
    ''' Leave fires whenever focus moves off the combo box, so the flag is set even if the choice
    ''' stayed the same.
    ''' </summary>
    Private Sub txtgwtyp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwtyp.Leave
        changed = True
    End Sub

    ''' <summary>
    ''' A typed comma is replaced by a period before it reaches the box; this runs for typed keys
    ''' only, so pasted text keeps its commas.
    ''' </summary>
    Private Sub txtgwname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwname.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    ''' <summary>
    ''' Every text box in both sets marks the entry as changed this way on Leave, without comparing
    ''' old and new text.
    ''' </summary>
    Private Sub txtgwname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwname.Leave
        changed = True
    End Sub
    ''' <summary>
    ''' The first txtgwi… field repeats the same pair of handlers; each field below follows the same
    ''' pattern.
    ''' </summary>
    Private Sub txtgwisteigung_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwisteigung.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwisteigung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwisteigung.Leave
        changed = True
    End Sub
    Private Sub txtgwikernlochdurchmesser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwikernlochdurchmesser.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwikernlochdurchmesser_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwikernlochdurchmesser.Leave
        changed = True
    End Sub
    Private Sub txtgwitolleranzinnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwitolleranzinnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwitolleranzinnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwitolleranzinnen.Leave
        changed = True
    End Sub
    Private Sub txtgwiaußeninnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwiaußeninnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwiaußeninnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwiaußeninnen.Leave
        changed = True
    End Sub
    Private Sub txtgwikerninnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwikerninnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwikerninnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwikerninnen.Leave
        changed = True
    End Sub
    Private Sub txtgwiflankeninnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwiflankeninnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwiflankeninnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwiflankeninnen.Leave
        changed = True
    End Sub
    Private Sub txtgwitolleranzaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwitolleranzaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwitolleranzaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwitolleranzaußen.Leave
        changed = True
    End Sub
    Private Sub txtgwiaußenaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwiaußenaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwiaußenaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwiaußenaußen.Leave
        changed = True
    End Sub
    Private Sub txtgwikernaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwikernaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwikernaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwikernaußen.Leave
        changed = True
    End Sub
    Private Sub txtgwiflankenaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwiflankenaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwiflankenaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwiflankenaußen.Leave
        changed = True
    End Sub
    ''' <summary>
    ''' The txtgwa… fields start here and get the same comma rewrite and Leave flag as the first
    ''' set.
    ''' </summary>
    Private Sub txtgwasteigung_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwasteigung.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwasteigung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwasteigung.Leave
        changed = True
    End Sub
    Private Sub txtgwakernlochdurchmesser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwakernlochdurchmesser.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwakernlochdurchmesser_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwakernlochdurchmesser.Leave
        changed = True
    End Sub
    Private Sub txtgwatolleranzinnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwatolleranzinnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwatolleranzinnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwatolleranzinnen.Leave
        changed = True
    End Sub
    Private Sub txtgwaaußeninnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwaaußeninnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwaaußeninnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwaaußeninnen.Leave
        changed = True
    End Sub
    Private Sub txtgwakerninnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwakerninnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwakerninnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwakerninnen.Leave
        changed = True
    End Sub
    Private Sub txtgwaflankeninnen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwaflankeninnen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwaflankeninnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwaflankeninnen.Leave
        changed = True
    End Sub
    Private Sub txtgwatolleranzaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwatolleranzaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwatolleranzaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwatolleranzaußen.Leave
        changed = True
    End Sub
    Private Sub txtgwaaußenaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwaaußenaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwaaußenaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwaaußenaußen.Leave
        changed = True
    End Sub
    Private Sub txtgwakernaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwakernaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    Private Sub txtgwakernaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwakernaußen.Leave
        changed = True
    End Sub
    ''' <summary>
    ''' Last field of the second set, rewritten like the others.
    ''' </summary>
    Private Sub txtgwaflankenaußen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtgwaflankenaußen.KeyPress
        If e.KeyChar = "," Then
            e.KeyChar = "."
        End If
    End Sub
    ''' <summary>
    ''' After this handler each box written into content2 also sets changed, so leaving any of them
    ''' can bring up the save prompt on the next list selection.
    ''' </summary>
    Private Sub txtgwaflankenaußen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtgwaflankenaußen.Leave
        changed = True
    End Sub

End Class
