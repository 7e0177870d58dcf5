' Loads and edits the thread records shown on the thread tab of the main form. parse_gewinde reads
' the text lines in orig. It collects ";" lines into comment and turns each "*" record line into a
' row of content. The line after it, if it is the record's partner, becomes the matching row of
' content2; otherwise the integer 0 fills that slot, so the two lists stay index-aligned. When the
' tab is left with changed set, the user may save, which writes the edit fields over the rows at
' oldindex or inserts new rows at newpos in both lists, then calls save_gewinde. Field 11 holds
' the thread type as a selector index in both paths.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Gewinde variablen

    Private Sub tabgewinde_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabgewinde.Leave
        ' Nothing is asked unless an edit set changed; answering No skips both the writing and
        ' save_gewinde.
        If changed = True Then
            Dim speichern As MsgBoxResult = MsgBox("Save Changes?", MsgBoxStyle.YesNo, "Save Changes")
            If speichern = MsgBoxResult.Yes Then
                ' A newpos of -1 means the fields belong to the existing row at oldindex; any
                ' other value is the list position where a new thread is to be inserted.
                If newpos.Equals(-1) Then

                    ' A row holding the placeholder 0 is not an array, so it is skipped rather
                    ' than indexed.
                    If Not content.Item(oldindex).Equals(0) Then

                        'innen
                        content.Item(oldindex)(0) = txtgwname.Text
                        ' Fields 1 to 10 keep the order parse_gewinde reads them in: the txtgwi
                        ' boxes fill the content row and the txtgwa boxes fill the content2 row.
                        content.Item(oldindex)(1) = txtgwisteigung.Text
                        content.Item(oldindex)(2) = txtgwikernlochdurchmesser.Text
                        content.Item(oldindex)(3) = txtgwitolleranzinnen.Text
                        content.Item(oldindex)(4) = txtgwiaußeninnen.Text
                        content.Item(oldindex)(5) = txtgwikerninnen.Text
                        content.Item(oldindex)(6) = txtgwiflankeninnen.Text
                        content.Item(oldindex)(7) = txtgwitolleranzaußen.Text
                        content.Item(oldindex)(8) = txtgwiaußenaußen.Text
                        content.Item(oldindex)(9) = txtgwikernaußen.Text
                        content.Item(oldindex)(10) = txtgwiflankenaußen.Text
                        ' The type is stored as the selector's 0-based index, the same form
                        ' parse_gewinde converts the file codes into.
                        content.Item(oldindex)(11) = txtgwtyp.SelectedIndex

                        'außen
                        ' A thread without a partner line has no second row to write into.
                        If Not content2.Item(oldindex).Equals(0) Then
                        content2.Item(oldindex)(0) = txtgwname.Text
                        content2.Item(oldindex)(1) = txtgwasteigung.Text
                        content2.Item(oldindex)(2) = txtgwakernlochdurchmesser.Text
                        content2.Item(oldindex)(3) = txtgwatolleranzinnen.Text
                        content2.Item(oldindex)(4) = txtgwaaußeninnen.Text
                        content2.Item(oldindex)(5) = txtgwakerninnen.Text
                        content2.Item(oldindex)(6) = txtgwaflankeninnen.Text
                        content2.Item(oldindex)(7) = txtgwatolleranzaußen.Text
                        content2.Item(oldindex)(8) = txtgwaaußenaußen.Text
                        content2.Item(oldindex)(9) = txtgwakernaußen.Text
                        content2.Item(oldindex)(10) = txtgwaflankenaußen.Text
                        ' The partner row takes its type from the row just written, so both rows
                        ' of one thread keep the same type.
                        content2.Item(oldindex)(11) = content.Item(oldindex)(11)
                        End If

                    End If

                Else
                    'insert an position newpos
                    'array anlegen
                    Dim gwinnen(11) As String
                    ' Both arrays get twelve slots, 0 to 11, matching the field layout of parsed
                    ' rows, and a new thread always gets a full partner array rather than the 0
                    ' placeholder.
                    Dim gwaußen(11) As String
                    gwinnen(0) = txtgwname.Text
                    gwinnen(1) = txtgwisteigung.Text
                    gwinnen(2) = txtgwikernlochdurchmesser.Text
                    gwinnen(3) = txtgwitolleranzinnen.Text
                    gwinnen(4) = txtgwiaußeninnen.Text
                    gwinnen(5) = txtgwikerninnen.Text
                    gwinnen(6) = txtgwiflankeninnen.Text
                    gwinnen(7) = txtgwitolleranzaußen.Text
                    gwinnen(8) = txtgwiaußenaußen.Text
                    gwinnen(9) = txtgwikernaußen.Text
                    gwinnen(10) = txtgwiflankenaußen.Text
                    gwinnen(11) = txtgwtyp.SelectedIndex

                    gwaußen(0) = txtgwname.Text
                    gwaußen(1) = txtgwasteigung.Text
                    gwaußen(2) = txtgwakernlochdurchmesser.Text
                    gwaußen(3) = txtgwatolleranzinnen.Text
                    gwaußen(4) = txtgwaaußeninnen.Text
                    gwaußen(5) = txtgwakerninnen.Text
                    gwaußen(6) = txtgwaflankeninnen.Text
                    gwaußen(7) = txtgwatolleranzaußen.Text
                    gwaußen(8) = txtgwaaußenaußen.Text
                    gwaußen(9) = txtgwakernaußen.Text
                    gwaußen(10) = txtgwaflankenaußen.Text
                    ' The new partner row takes the selector index too, so the pair starts with
                    ' one type.
                    gwaußen(11) = txtgwtyp.SelectedIndex

                    ' Inserting at the same position in both lists keeps them aligned; with three
                    ' threads and newpos 1, the new pair becomes item 1 and the old items 1 and 2
                    ' move to 2 and 3.
                    content.Insert(newpos, gwinnen)
                    content2.Insert(newpos, gwaußen)
                    ' Resetting to -1 puts the handler back into edit mode, so a later Leave
                    ' updates a row instead of inserting the same thread again.
                    newpos = -1

                End If
                ' save_gewinde runs only after both lists hold the edited or inserted rows.
                save_gewinde()
            End If
        End If
        ' After No the edits are dropped, as the page is read again on return; otherwise the next
        ' page's Leave would ask again and write these empty fields into its own entry.
        changed = False
        ' section is cleared on every leave, whether or not anything was saved.
        section = ""
    End Sub

    ''' <summary>
    ''' Rebuilds content, content2, comment and lstgewinde from the lines in orig, discarding their
    ''' earlier contents.
    ''' </summary>
    Private Sub parse_gewinde()

        'Lesemarkenblock finden, String finden, Suche starten
        Dim tempstring As String
        Dim temparray() As String
        comment = ""

        ' Both lists are emptied together so their indexes start matching again from zero.
        content.Clear()
        content2.Clear()

        'ist Textdatei in Anfangsbereich vor Lesemarken? Auslesen
        For actpos As Integer = 0 To orig.Length - 1
            'Leerstellen am Anfang und am Ende entfernen
            If orig(actpos).Substring(1).StartsWith(";") = True Then
                ' Comment lines are recognised from the second character on and are kept trimmed,
                ' each followed by vbCrLf.
                comment &= orig(actpos).Trim & vbCrLf
            Else
                ' Lines whose second character is neither ";" nor "*" add nothing.
                If orig(actpos).Substring(1).StartsWith("*") Then
                    'lesestelle gefunden
                    content.Add(orig(actpos).Substring(2))
                    ' The partner line must start, after its first character, with "*" plus this
                    ' record's name and its comma. For " *M6, 1.0,..." the name is "M6", so the
                    ' next line must begin " *M6," and " *M6x0.75," is a thread of its own. A record
                    ' on the last line has no partner.
                    If actpos + 1 < orig.Length AndAlso orig(actpos + 1).Substring(1).StartsWith("*" & orig(actpos).Substring(2, orig(actpos).Substring(2).IndexOf(",") + 1)) Then
                        ' The partner line is stored from its third character on, like the record,
                        ' and actpos is advanced so the partner is not read again as a record of
                        ' its own.
                        content2.Add(orig(actpos + 1).Substring(2))
                        actpos = actpos + 1
                    Else
                        ' The integer 0 holds the slot for a thread without a partner; both this
                        ' method and the Leave handler test for it with Equals(0).
                        content2.Add(0)
                    End If

                End If
            End If
        Next

        ' The list is refilled from content below, so its item order matches the row order.
        lstgewinde.Items.Clear()

        'Ergebniss in Array kopieren
        For actpos As Integer = 0 To content.Count - 1

            'display string
            tempstring = content.Item(actpos)
            'daten skalieren, in array einlesen
            temparray = tempstring.Split(",")
            ' The raw string is replaced by its field array, so after this loop every content item
            ' is a String array; fields 0 to 11 are read, so each record line is expected to carry
            ' at least twelve comma-separated values.
            content.Item(actpos) = temparray
            content.Item(actpos)(0) = content.Item(actpos)(0).ToString.Trim 'bez
            content.Item(actpos)(1) = content.Item(actpos)(1).ToString.Trim 'steigung
            content.Item(actpos)(2) = content.Item(actpos)(2).ToString.Trim 'kernlochdurchmesser
            content.Item(actpos)(3) = content.Item(actpos)(3).ToString.Trim 'toleranz
            content.Item(actpos)(4) = content.Item(actpos)(4).ToString.Trim 'durchm aussen
            content.Item(actpos)(5) = content.Item(actpos)(5).ToString.Trim 'kern innen
            content.Item(actpos)(6) = content.Item(actpos)(6).ToString.Trim 'flankendurchmesser
            content.Item(actpos)(7) = content.Item(actpos)(7).ToString.Trim 'toleranz a
            content.Item(actpos)(8) = content.Item(actpos)(8).ToString.Trim 'durchmesser a
            content.Item(actpos)(9) = content.Item(actpos)(9).ToString.Trim 'kern a
            content.Item(actpos)(10) = content.Item(actpos)(10).ToString.Trim 'flanke
            content.Item(actpos)(11) = content.Item(actpos)(11).ToString.Trim 'typ
            ' The file's type code becomes a selector index: codes 1 to 7 shift down by one, 9
            ' becomes 7, 1000 becomes 8 and 2000 becomes 9, so a record ending in ", 9" shows as
            ' type 7; any other value is left as read.
            If content.Item(actpos)(11).Equals("1") Then
                content.Item(actpos)(11) = "0"
            Else
                If content.Item(actpos)(11).Equals("2") Then
                    content.Item(actpos)(11) = "1"
                Else
                    If content.Item(actpos)(11).Equals("3") Then
                        content.Item(actpos)(11) = "2"
                    Else
                        If content.Item(actpos)(11).Equals("4") Then
                            content.Item(actpos)(11) = "3"
                        Else
                            If content.Item(actpos)(11).Equals("5") Then
                                content.Item(actpos)(11) = "4"
                            Else
                                If content.Item(actpos)(11).Equals("6") Then
                                    content.Item(actpos)(11) = "5"
                                Else
                                    If content.Item(actpos)(11).Equals("7") Then
                                        content.Item(actpos)(11) = "6"
                                    Else
                                        If content.Item(actpos)(11).Equals("9") Then
                                            content.Item(actpos)(11) = "7"
                                        Else
                                            If content.Item(actpos)(11).Equals("1000") Then
                                                content.Item(actpos)(11) = "8"
                                            Else
                                                If content.Item(actpos)(11).Equals("2000") Then
                                                    content.Item(actpos)(11) = "9"
                                                End If

                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            'außengewinde
            'display string
            If Not content2.Item(actpos).Equals(0) Then
                ' A partner row is split and trimmed like its record, except for the type field.
                tempstring = content2.Item(actpos)
                'daten skalieren, in array einlesen
                temparray = tempstring.Split(",")
                content2.Item(actpos) = temparray
                content2.Item(actpos)(0) = content2.Item(actpos)(0).ToString.Trim
                content2.Item(actpos)(1) = content2.Item(actpos)(1).ToString.Trim
                content2.Item(actpos)(2) = content2.Item(actpos)(2).ToString.Trim
                content2.Item(actpos)(3) = content2.Item(actpos)(3).ToString.Trim
                content2.Item(actpos)(4) = content2.Item(actpos)(4).ToString.Trim
                content2.Item(actpos)(5) = content2.Item(actpos)(5).ToString.Trim
                content2.Item(actpos)(6) = content2.Item(actpos)(6).ToString.Trim
                content2.Item(actpos)(7) = content2.Item(actpos)(7).ToString.Trim
                content2.Item(actpos)(8) = content2.Item(actpos)(8).ToString.Trim
                content2.Item(actpos)(9) = content2.Item(actpos)(9).ToString.Trim
                content2.Item(actpos)(10) = content2.Item(actpos)(10).ToString.Trim
                ' The partner's own field 11 is replaced by the record's already mapped type, so
                ' the pair shares one type, as it does after a save.
                content2.Item(actpos)(11) = content.Item(actpos)(11)
            End If

            ' Names are added in content order, so a list index equals the row index in content
            ' and content2.
            lstgewinde.Items.Add(content.Item(actpos)(0))

        Next
    End Sub

End Class
