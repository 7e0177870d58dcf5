' Keeps a list of thread records in two parallel collections, content and content2, whose indices
' match the entries of lstgewinde; a content2 slot may hold 0 to mean the record has no second
' line. Selecting an entry copies its fields into the editor controls and unlocks them, while
' refreshing the list locks and clears the editor again. Deleting sets a slot to 0, and saving
' writes every non-zero record to a text file, drops the zeroed slot and rebuilds the list.
' oldindex remembers the record being edited, and changed is reset to False after a load or save
' and set to True on delete.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Needs lstgewinde.SelectedIndex to be a valid index into both content and content2. Each
    ''' content entry holds twelve fields: 0 to 10 go to text boxes and 11 is the type index.
    ''' </summary>
    Private Sub load_gewinde()
        txtgwname.Text = content(lstgewinde.SelectedIndex)(0)
        txtgwisteigung.Text = content(lstgewinde.SelectedIndex)(1)
        txtgwikernlochdurchmesser.Text = content(lstgewinde.SelectedIndex)(2)
        txtgwitolleranzinnen.Text = content(lstgewinde.SelectedIndex)(3)
        txtgwiaußeninnen.Text = content(lstgewinde.SelectedIndex)(4)
        txtgwikerninnen.Text = content(lstgewinde.SelectedIndex)(5)
        txtgwiflankeninnen.Text = content(lstgewinde.SelectedIndex)(6)
        txtgwitolleranzaußen.Text = content(lstgewinde.SelectedIndex)(7)
        txtgwiaußenaußen.Text = content(lstgewinde.SelectedIndex)(8)
        txtgwikernaußen.Text = content(lstgewinde.SelectedIndex)(9)
        txtgwiflankenaußen.Text = content(lstgewinde.SelectedIndex)(10)

        ' A content2 slot of 0 means no second record, so the outer-thread boxes are blanked
        ' instead of keeping the previous selection's values. Field 0 of content2 is never shown.
        If Not content2(lstgewinde.SelectedIndex).Equals(0) Then
            txtgwasteigung.Text = content2(lstgewinde.SelectedIndex)(1)
            txtgwakernlochdurchmesser.Text = content2(lstgewinde.SelectedIndex)(2)
            txtgwatolleranzinnen.Text = content2(lstgewinde.SelectedIndex)(3)
            txtgwaaußeninnen.Text = content2(lstgewinde.SelectedIndex)(4)
            txtgwakerninnen.Text = content2(lstgewinde.SelectedIndex)(5)
            txtgwaflankeninnen.Text = content2(lstgewinde.SelectedIndex)(6)
            txtgwatolleranzaußen.Text = content2(lstgewinde.SelectedIndex)(7)
            txtgwaaußenaußen.Text = content2(lstgewinde.SelectedIndex)(8)
            txtgwakernaußen.Text = content2(lstgewinde.SelectedIndex)(9)
            txtgwaflankenaußen.Text = content2(lstgewinde.SelectedIndex)(10)
        Else
            txtgwasteigung.Text = ""
            txtgwakernlochdurchmesser.Text = ""
            txtgwatolleranzinnen.Text = ""
            txtgwaaußeninnen.Text = ""
            txtgwakerninnen.Text = ""
            txtgwaflankeninnen.Text = ""
            txtgwatolleranzaußen.Text = ""
            txtgwaaußenaußen.Text = ""
            txtgwakernaußen.Text = ""
            txtgwaflankenaußen.Text = ""
        End If

        ' Field 11 holds the combo index as a string from "0" to "9", and it is assigned to the
        ' integer SelectedIndex by implicit conversion.
        txtgwtyp.SelectedIndex = content(lstgewinde.SelectedIndex)(11)

        unlock_gewinde()
        ' delete_gewinde uses this to find the slot to drop, so it must be set on every load.
        oldindex = lstgewinde.SelectedIndex
        changed = False
    End Sub

    Private Sub delete_gewinde()
        ' The slot is zeroed rather than removed so that save_gewinde can skip it while writing
        ' and then remove it from both collections at the same index.
        content(oldindex) = 0
        content2(oldindex) = 0
        changed = True
        save_gewinde()
    End Sub

    Private Sub add_gewinde()

    End Sub

    Private Sub save_gewinde()
        Dim str As String = ""
        Dim index As Integer = -1

        Dim str_thd As String = ""
        ' Writes one line per record: "*", fields 0 to 10 joined by commas, and a type code. When
        ' content2 is present, its line follows directly.
        For i As Integer = 0 To content.Count - 1
            If Not content(i).Equals(0) Then
                ' Maps the combo index to the file's type code. "0" to "6" become "1" to "7", "7"
                ' becomes "9", "8" becomes "1000" and "9" becomes "2000". For example, a record
                ' with index "8" and a content2 entry produces two lines that both end in ",1000".
                If content(i)(11).Equals("0") Then
                    str_thd = "1"
                ElseIf content(i)(11).Equals("1") Then
                    str_thd = "2"
                ElseIf content(i)(11).Equals("2") Then
                    str_thd = "3"
                ElseIf content(i)(11).Equals("3") Then
                    str_thd = "4"
                ElseIf content(i)(11).Equals("4") Then
                    str_thd = "5"
                ElseIf content(i)(11).Equals("5") Then
                    str_thd = "6"
                ElseIf content(i)(11).Equals("6") Then
                    str_thd = "7"
                ElseIf content(i)(11).Equals("7") Then
                    str_thd = "9"
                ElseIf content(i)(11).Equals("8") Then
                    str_thd = "1000"
                ElseIf content(i)(11).Equals("9") Then
                    str_thd = "2000"
                End If

                Dim line As String = "*" + content(i)(0) + "," + content(i)(1) + "," + content(i)(2) + "," + content(i)(3) + "," + content(i)(4) + "," + content(i)(5) + "," + content(i)(6) + "," + content(i)(7) + "," + content(i)(8) + "," + content(i)(9) + "," + content(i)(10) + "," + str_thd
                If Not content2(i).Equals(0) Then
                    ' The second record inherits the first record's type, so both lines carry the
                    ' same code.
                    content2(i)(11) = content(i)(11)
                    line += vbNewLine + "*" + content2(i)(0) + "," + content2(i)(1) + "," + content2(i)(2) + "," + content2(i)(3) + "," + content2(i)(4) + "," + content2(i)(5) + "," + content2(i)(6) + "," + content2(i)(7) + "," + content2(i)(8) + "," + content2(i)(9) + "," + content2(i)(10) + "," + str_thd
                End If

                str = str + line + vbNewLine

            Else
                ' Only the last zero slot seen is remembered, and it is removed after the loop so
                ' that the indices stay valid while iterating.
                index = i
            End If
        Next

        If Not index.Equals(-1) Then
            content.RemoveAt(index)
            content2.RemoveAt(index)
        End If

        ' The file is overwritten rather than appended, because of the False argument. The comment
        ' text comes first, followed by the records.
        FileIO.FileSystem.WriteAllText(path + "\alibre_unicode.thd", comment + str, False)
        changed = False
        ' Rebuilds lstgewinde so that its indices line up with content again after the removal,
        ' and locks the editor.
        refresh_gewinde()
    End Sub

    Public Sub refresh_gewinde()
        lstgewinde.Items.Clear()
        For i As Integer = 0 To content.Count - 1
            ' List item i shows field 0 of content(i), which keeps the list index equal to the
            ' collection index that load_gewinde reads.
            lstgewinde.Items.Add(content(i)(0))
        Next
        lock_gewinde()
    End Sub

    ''' <summary>
    ''' Disables and clears every editor field and disables delete, save and reset so that nothing
    ''' acts on a stale selection. cmbgewnew is left as it was.
    ''' </summary>
    Private Sub lock_gewinde()
        txtgwname.Enabled = False
        txtgwtyp.Enabled = False
        txtgwisteigung.Enabled = False
        txtgwikernlochdurchmesser.Enabled = False
        txtgwiaußeninnen.Enabled = False
        txtgwiflankeninnen.Enabled = False
        txtgwikerninnen.Enabled = False
        txtgwitolleranzinnen.Enabled = False
        txtgwiaußenaußen.Enabled = False
        txtgwiflankenaußen.Enabled = False
        txtgwikernaußen.Enabled = False
        txtgwitolleranzaußen.Enabled = False
        txtgwasteigung.Enabled = False
        txtgwakernlochdurchmesser.Enabled = False
        txtgwaaußeninnen.Enabled = False
        txtgwaflankeninnen.Enabled = False
        txtgwakerninnen.Enabled = False
        txtgwatolleranzinnen.Enabled = False
        txtgwaaußenaußen.Enabled = False
        txtgwaflankenaußen.Enabled = False
        txtgwakernaußen.Enabled = False
        txtgwatolleranzaußen.Enabled = False

        txtgwname.Text = ""
        txtgwtyp.Text = ""
        txtgwisteigung.Text = ""
        txtgwikernlochdurchmesser.Text = ""
        txtgwiaußeninnen.Text = ""
        txtgwiflankeninnen.Text = ""
        txtgwikerninnen.Text = ""
        txtgwitolleranzinnen.Text = ""
        txtgwiaußenaußen.Text = ""
        txtgwiflankenaußen.Text = ""
        txtgwikernaußen.Text = ""
        txtgwitolleranzaußen.Text = ""
        txtgwasteigung.Text = ""
        txtgwakernlochdurchmesser.Text = ""
        txtgwaaußeninnen.Text = ""
        txtgwaflankeninnen.Text = ""
        txtgwakerninnen.Text = ""
        txtgwatolleranzinnen.Text = ""
        txtgwaaußenaußen.Text = ""
        txtgwaflankenaußen.Text = ""
        txtgwakernaußen.Text = ""
        txtgwatolleranzaußen.Text = ""

        cmbgewdelete.Enabled = False
        cmbgewsave.Enabled = False
        cmbgewreset.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables editing and all four buttons, including cmbgewnew, once a record has been loaded.
    ''' </summary>
    Private Sub unlock_gewinde()
        txtgwname.Enabled = True
        txtgwtyp.Enabled = True
        txtgwisteigung.Enabled = True
        txtgwikernlochdurchmesser.Enabled = True
        txtgwiaußeninnen.Enabled = True
        txtgwiflankeninnen.Enabled = True
        txtgwikerninnen.Enabled = True
        txtgwitolleranzinnen.Enabled = True
        txtgwiaußenaußen.Enabled = True
        txtgwiflankenaußen.Enabled = True
        txtgwikernaußen.Enabled = True
        txtgwitolleranzaußen.Enabled = True
        txtgwasteigung.Enabled = True
        txtgwakernlochdurchmesser.Enabled = True
        txtgwaaußeninnen.Enabled = True
        txtgwaflankeninnen.Enabled = True
        txtgwakerninnen.Enabled = True
        txtgwatolleranzinnen.Enabled = True
        txtgwaaußenaußen.Enabled = True
        txtgwaflankenaußen.Enabled = True
        txtgwakernaußen.Enabled = True
        txtgwatolleranzaußen.Enabled = True

        cmbgewnew.Enabled = True
        cmbgewdelete.Enabled = True
        cmbgewsave.Enabled = True
        cmbgewreset.Enabled = True
    End Sub

End Class
