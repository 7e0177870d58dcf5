''' <summary>
''' Dialog that asks where a new material ("mat") or thread ("thd") entry goes in the main window's
''' list. The caller sets activetab, selectedindex and listcount before showing it. Load disables
''' frmMain and resets its newpos to -1. The insert button turns the checked option into an index,
''' and closing re-enables frmMain and copies newpos back to it.
''' </summary>
Public Class frmneu

    Public activetab As String
    Public newpos As Integer
    Public selectedindex As Integer
    ''' <summary>
    ''' listcount is the number of entries, used as the append position.
    ''' </summary>
    Public listcount As Integer

    Private Sub cmdabort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdabort.Click
        ' Cancel passes back -1, so the main window keeps editing the selected entry.
        newpos = -1
        Me.Close()
    End Sub

    Private Sub frmneu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        frmMain.Enabled = True
        ' Runs on every close, including the window's close box, so newpos is returned as it
        ' stands then.
        frmMain.newpos = newpos
    End Sub

    Private Sub frmneu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.Enabled = False
        frmMain.newpos = -1
        If activetab = "mat" Then
            Me.Text = "Neues Material einfügen"
            ' With no selection (-1), "before" and "after" have no reference entry, so only start
            ' and end are offered.
            If selectedindex = -1 Then
                raddavor.Enabled = False
                raddanach.Enabled = False
            Else
                raddavor.Enabled = True
                raddanach.Enabled = True
            End If
        ElseIf activetab = "thd" Then
            Me.Text = "Neues Gewinde einfügen"
            If selectedindex = -1 Then
                raddavor.Enabled = False
                raddanach.Enabled = False
            Else
                raddavor.Enabled = True
                raddanach.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdnew.Click
        If activetab = "mat" Then
            If radanfang.Checked = True Then
                newpos = 0
            ElseIf raddavor.Checked = True Then
                newpos = selectedindex
            ElseIf raddanach.Checked = True Then
                ' With selectedindex 3, "before" gives 3 (the new entry takes slot 3) and "after"
                ' gives 4.
                newpos = selectedindex + 1
            ElseIf radende.Checked = True Then
                ' With listcount 5, newpos is 5, one past the last index, so the entry is
                ' appended.
                newpos = listcount
            End If
        ElseIf activetab = "thd" Then
            If radanfang.Checked = True Then
                newpos = 0
            ElseIf raddavor.Checked = True Then
                newpos = selectedindex
            ElseIf raddanach.Checked = True Then
                newpos = selectedindex + 1
            ElseIf radende.Checked = True Then
                newpos = listcount
            End If
        End If
        Me.Close()
    End Sub

    Private Sub frmneu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub
End Class
