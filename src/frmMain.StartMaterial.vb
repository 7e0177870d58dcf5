' Finds the Alibre system folder, checks that its material file is there and runs the editor for
' material entries. On load the folder comes from the machine's common application data folder in
' the registry; the folder button lets the user pick another, and checkfiles shows or hides the
' editing pages for it. Entering a page reads its file into orig as lines that each start with an
' LF. parse_material turns those lines into four-field entries in content and a comment block, and
' fills lstmat. The fields changed, oldindex and newpos track pending edits, and every save path
' puts them into content before save_material rewrites the whole file and rebuilds the list.
Imports Microsoft.Win32
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmbAlibredirSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAlibredirSearch.Click
        FolderBrowserDialog1.ShowDialog()
        ' If the dialog is cancelled, SelectedPath keeps its earlier value, so path and the file
        ' check stay on the old folder.
        txtfilepath.Text = FolderBrowserDialog1.SelectedPath
        path = txtfilepath.Text
        checkfiles()
        ' The Settings tab stays selected; under Mono the pages shown by checkfiles would cover it.
        Tabmain_SelectedIndexChanged(sender, e)
    End Sub
    Private Sub Tabmain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabmain.SelectedIndexChanged
        ' Windows' TabControl hides every unselected page when the selection changes, Mono's only
        ' the page it leaves, so a page shown by checkfiles would stay above the selected one.
        For Each page As System.Windows.Forms.TabPage In Tabmain.TabPages
            If page IsNot Tabmain.SelectedTab Then page.Hide()
        Next
    End Sub
    ''' <summary>
    ''' Only the material file decides which pages are shown. With On Error Resume Next, a failing
    ''' step such as an attribute call is skipped and the rest still runs.
    ''' </summary>
    Public Sub checkfiles()
        On Error Resume Next
        If FileIO.FileSystem.FileExists(txtfilepath.Text & "\alibre_unicode.mtl") Then
            lblFileopen.ForeColor = Color.DarkGreen
            lblFileopen.Text = "Alibre System Files found"
            ' Archive alone clears read-only, so the files can be written.
            SetFileAttributes(path & "\alibre_unicode.thd", IO.FileAttributes.Archive)
            SetFileAttributes(path & "\alibre_unicode.mtl", IO.FileAttributes.Archive)
            tabgewinde.Show()
            tabmaterial.Show()
        Else
            MsgBox("Alibre System Files not found! please check the Settings.", MsgBoxStyle.Critical)
            lblFileopen.ForeColor = Color.DarkRed
            lblFileopen.Text = "Alibre Dateien nicht gefunden"
            tabstart.Show()
            tabmaterial.Hide()
            tabgewinde.Hide()
        End If
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This local path hides the field of the same name, so the field is set through Me.path
        ' below.
        Dim path As String
        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim regkey1 As Microsoft.Win32.RegistryKey = regkey.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", False)
        ' Common AppData is read from the Explorer Shell Folders key under HKEY_LOCAL_MACHINE,
        ' which is opened read-only, and the Alibre folder is built under it.
        path = regkey1.GetValue("Common AppData")
        regkey1.Close()
        FolderBrowserDialog1.SelectedPath = path & "\Alibre Design\System Files"
        txtfilepath.Text = FolderBrowserDialog1.SelectedPath
        Me.path = txtfilepath.Text
        checkfiles()
        ' newpos -1 means no new entry is waiting to be inserted, and changed False means there
        ' are no unsaved edits.
        changed = False
        newpos = -1
        PictureBox1.Image = My.Resources.logo_o_punkt_RGB
        PictureBox1.Width = 720
        PictureBox1.Height = 314
    End Sub

    Private Sub tabmaterial_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabmaterial.Enter
        ' Mono raises Enter again on every focus change inside the page; the file is read only
        ' when the page is really entered. tabmaterial_Leave clears section.
        If section = "Materialien" Then Exit Sub
        On Error GoTo L0
        filecontent = FileIO.FileSystem.ReadAllText(path & "\alibre_unicode.mtl") 'unveränderte quelldatei einlesen
        ' Splitting on CR alone leaves the LF of each CRLF at the start of every following piece.
        ' An LF is put before the first line too, so parse_material skips one character of every
        ' line before testing the line type.
        orig = (vbLf & filecontent).Split(vbCr) 'unveränderte quelldatei umwandeln
        section = "Materialien"
        ' An entry with fewer than four fields makes parse_material throw. That error also lands
        ' at L0, because the called procedure has no handler of its own.
        parse_material()
        lock_material()
        Exit Sub
L0:     tabstart.Show()
    End Sub
    ''' <summary>
    ''' Pending edits are saved as in lstmat_SelectedIndexChanged: an edited existing entry is
    ''' written back unless it is marked deleted with 0, and a pending new entry is inserted at
    ''' newpos.
    ''' </summary>
    Private Sub tabmaterial_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabmaterial.Leave
        If changed Then
            Dim msg As MsgBoxResult
            msg = MsgBox("Save Changes?", MsgBoxStyle.YesNo, "Save Changes")
            If msg = MsgBoxResult.Yes Then
                If newpos.Equals(-1) Then
                    If Not content(oldindex).Equals(0) Then
                        content(oldindex)(0) = txtmatname.Text
                        content(oldindex)(1) = txtmatdichte.Text
                        content(oldindex)(2) = txtmatmasse.Text
                        content(oldindex)(3) = txtmatlänge.Text
                        lstmat.Items(oldindex) = txtmatname.Text
                    End If
                Else
                    Dim array(3) As String
                    array(0) = txtmatname.Text
                    array(1) = txtmatdichte.Text
                    array(2) = txtmatmasse.Text
                    array(3) = txtmatlänge.Text
                    content.Insert(newpos, array)
                    newpos = -1
                End If
                save_material()
            End If
        End If
        ' After No the edits are dropped, as in tabgewinde_Leave.
        changed = False
        section = ""
    End Sub
#Region "Material"
    ''' <summary>
    ''' Each piece of orig begins with the LF left by the split, so Substring(1) is the real line
    ''' and Substring(2) is the text after its leading '*'. Lines starting with ';' go to comment
    ''' and lines starting with '*' become entries. All other lines are dropped, so a later save
    ''' does not write them back.
    ''' </summary>
    Private Sub parse_material()
        Dim i, x As Integer
        Dim temp As String
        Dim temparr() As String
        comment = ""
        content.Clear()
        For i = 0 To orig.Length - 1
            If orig(i).Substring(1).StartsWith(";") Then
                ' String.Trim also removes the leading LF, which the VB Trim function keeps.
                comment = comment & orig(i).Trim & vbCrLf
            ElseIf orig(i).Substring(1).StartsWith("*") Then
                content.Add(orig(i).Substring(2))
            End If
        Next i
        lstmat.Items.Clear()
        For i = 0 To content.Count - 1
            temp = content(i)
            temparr = temp.Split(",")
            ' More than four fields means the name itself held commas. The last three parts become
            ' fields 1 to 3 in order, and the leading parts are joined without commas into the
            ' name. Example: 'Steel, alloy,7.85,1,2' splits into five parts, giving the name
            ' 'Steel alloy' with 7.85, 1 and 2.
            If temparr.Length > 4 Then
                ' The split array keeps its extra parts past index 3, but save_material writes
                ' only indexes 0 to 3.
                content(i) = temp.Split(",")
                content(i)(3) = temparr(temparr.Length - 1).Trim
                content(i)(2) = temparr(temparr.Length - 2).Trim
                content(i)(1) = temparr(temparr.Length - 3).Trim
                temp = ""
                For x = 0 To temparr.Length - 4
                    temp = temp & temparr(x)
                Next
                content(i)(0) = temp.Trim
            Else
                content(i) = temparr
                content(i)(0) = content(i)(0).ToString.Trim
                content(i)(1) = content(i)(1).ToString.Trim
                content(i)(2) = content(i)(2).ToString.Trim
                content(i)(3) = content(i)(3).ToString.Trim
            End If
            lstmat.Items.Add(content(i)(0))
        Next
    End Sub
    ''' <summary>
    ''' Clearing the list drops its selection, so lock_material then empties and disables the fields
    ''' to match.
    ''' </summary>
    Private Sub refresh_material()
        lstmat.Items.Clear()
        For i As Integer = 0 To content.Count - 1
            lstmat.Items.Add(content(i)(0))
        Next
        lock_material()
    End Sub
    ''' <summary>
    ''' Copies the selected entry into the fields and records its index in oldindex, which later
    ''' save paths write back to. changed is reset because filling the boxes is not an edit.
    ''' </summary>
    Private Sub load_material()
        txtmatname.Text = content(lstmat.SelectedIndex)(0)
        txtmatdichte.Text = content(lstmat.SelectedIndex)(1)
        txtmatmasse.Text = content(lstmat.SelectedIndex)(2)
        txtmatlänge.Text = content(lstmat.SelectedIndex)(3)
        unlock_material()
        oldindex = lstmat.SelectedIndex
        changed = False
    End Sub
    ''' <summary>
    ''' The entry is only marked with 0 here; save_material skips it when writing and then removes
    ''' it from content.
    ''' </summary>
    Private Sub delete_material()
        content(oldindex) = 0
        changed = True
        save_material()
    End Sub
    Private Sub add_material()
    End Sub
    ''' <summary>
    ''' Writes the comment block first and then one '*name,f1,f2,f3' line per entry not marked 0,
    ''' replacing the whole file. xl keeps the last marked index, so with entries Steel, 0, Brass
    ''' two lines are written and index 1 is removed.
    ''' </summary>
    Private Sub save_material()
        Dim i, xl As Integer
        Dim text As String
        text = ""
        xl = -1
        For i = 0 To content.Count - 1
            If Not content(i).Equals(0) Then
                text = text & "*" + content(i)(0) + "," + content(i)(1) + "," + content(i)(2) + "," + content(i)(3) & vbCrLf
            Else
                xl = i
            End If
        Next
        If Not xl.Equals(-1) Then content.RemoveAt(xl)
        FileIO.FileSystem.WriteAllText(path & "\alibre_unicode.mtl", comment & text, False)
        changed = False
        ' The rebuilt list now matches content index for index again, which oldindex and newpos
        ' rely on.
        refresh_material()
    End Sub
    Private Sub lock_material()
        txtmatname.Enabled = False
        txtmatdichte.Enabled = False
        txtmatlänge.Enabled = False
        txtmatmasse.Enabled = False
        txtmatname.Text = ""
        txtmatdichte.Text = ""
        txtmatlänge.Text = ""
        txtmatmasse.Text = ""
        cmbMatdel.Enabled = False
        cmbMatsave.Enabled = False
        cmbMatreset.Enabled = False
    End Sub
    Private Sub unlock_material()
        txtmatname.Enabled = True
        txtmatdichte.Enabled = True
        txtmatlänge.Enabled = True
        txtmatmasse.Enabled = True
        cmbMatdel.Enabled = True
        cmbMatneu.Enabled = True
        cmbMatsave.Enabled = True
        cmbMatreset.Enabled = True
    End Sub

    Private Sub lstmat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstmat.SelectedIndexChanged
        If changed Then
            ' gewählt holds the clicked index, because saving rebuilds the list and loses the
            ' selection.
            Dim gewählt As Integer = lstmat.SelectedIndex
            Select Case MsgBox("Save Changes?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                    If newpos.Equals(-1) Then
                        If Not content(oldindex).Equals(0) Then
                            content(oldindex)(0) = txtmatname.Text
                            content(oldindex)(1) = txtmatdichte.Text
                            content(oldindex)(2) = txtmatmasse.Text
                            content(oldindex)(3) = txtmatlänge.Text
                            lstmat.Items(oldindex) = txtmatname.Text
                        End If
                    Else
                        Dim array(3) As String
                        array(0) = txtmatname.Text
                        array(1) = txtmatdichte.Text
                        array(2) = txtmatmasse.Text
                        array(3) = txtmatlänge.Text
                        content.Insert(newpos, array)
                        ' An insert at or before the clicked index pushes that entry down one
                        ' place: with gewählt 3 and newpos 2, the clicked entry moves to 4.
                        If newpos <= gewählt Then gewählt = gewählt + 1
                        newpos = -1
                    End If
                    save_material()
                    ' The save rebuilds the list without a selection, so the chosen entry is
                    ' selected again and loaded.
                    lstmat.SelectedIndex = gewählt
            End Select
        End If

        ' After No, load_material resets changed, so the unsaved edits are dropped. After Yes, the
        ' reselection above has already raised this handler again and loaded the entry, and it is
        ' loaded once more here.
        If lstmat.SelectedIndex > -1 Then load_material()
    End Sub
    Private Sub txtmatname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtmatname.KeyPress
        ' A comma would act as a field separator in the saved line, so it is typed as a period.
        If e.KeyChar = "," Then e.KeyChar = "."
    End Sub
    Private Sub txtmatname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmatname.Leave
        ' Leaving the box marks the entry changed even when its text was not edited, so the save
        ' prompt can appear without a real change.
        changed = True
    End Sub
    Private Sub txtmatdichte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtmatdichte.KeyPress
        If e.KeyChar = "," Then e.KeyChar = "."
    End Sub
    Private Sub txtmatdichte_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmatdichte.Leave
        changed = True
    End Sub
    Private Sub txtmatlänge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmatlänge.Leave
        changed = True
    End Sub
    Private Sub txtmatmasse_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmatmasse.Leave
        changed = True
    End Sub
    Private Sub cmbMatdel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMatdel.Click
        delete_material()
    End Sub
    Private Sub cmbMatneu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMatneu.Click
        ' lock_material empties the fields and unlock_material enables them again, which leaves
        ' blank boxes for a new entry. frmneu receives the current selection and the list length.
        lock_material()
        unlock_material()
        frmneu.activetab = "mat"
        frmneu.selectedindex = lstmat.SelectedIndex
        frmneu.listcount = lstmat.Items.Count
        frmneu.Show()
    End Sub

    ''' <summary>
    ''' With newpos -1 the fields overwrite the entry at oldindex. Otherwise they form a new entry
    ''' inserted at newpos, and newpos returns to -1 so the next save edits instead of inserting
    ''' again.
    ''' </summary>
    Private Sub cmbMatsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMatsave.Click
        If newpos.Equals(-1) Then
            content(oldindex)(0) = txtmatname.Text
            content(oldindex)(1) = txtmatdichte.Text
            content(oldindex)(2) = txtmatmasse.Text
            content(oldindex)(3) = txtmatlänge.Text
        Else
            Dim array(3) As String
            array(0) = txtmatname.Text
            array(1) = txtmatdichte.Text
            array(2) = txtmatmasse.Text
            array(3) = txtmatlänge.Text
            content.Insert(newpos, array)
            newpos = -1
        End If
        save_material()
    End Sub

    Private Sub cmbMatreset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMatreset.Click
        ' Reloads the entry from content, which discards the text typed since the last load or
        ' save.
        load_material()
    End Sub
#End Region

    Private Sub tabgewinde_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabgewinde.Enter
        ' Read only when the page is really entered, as in tabmaterial_Enter.
        If section = "Gewinde" Then Exit Sub
        On Error GoTo L0
        filecontent = FileIO.FileSystem.ReadAllText(path & "\alibre_unicode.thd") 'unveränderte quelldatei einlesen
        ' Same CR split as for the material file, with an LF before the first line too, so every
        ' line starts with an LF.
        orig = (vbLf & filecontent).Split(vbCr) 'unveränderte quelldatei umwandeln
        ' section records which file orig now holds, and the guard above tests it.
        section = "Gewinde"
        parse_gewinde()
        lock_gewinde()
        Exit Sub
' checkfiles looks for the material file only, so a missing thread file, like any error while
' reading or parsing, ends here as in tabmaterial_Enter instead of stopping the program.
L0:     tabstart.Show()
    End Sub
End Class
