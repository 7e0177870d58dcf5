Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Boxes is compared with message texts in these tests, so Assert.Empty(Boxes) means no message was
''' shown.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub Start_MakesTheDefaultFormFindsTheFilesAndListsTheMaterials()
        Dim form = Start()
        ' The returned form must be the very object held by My.Forms.frmMain, not a separate
        ' instance.
        Assert.Same(form, Werteditor.My.MyProject.Forms.frmMain)
        ' The expected path mixes a forward slash with backslashes, so it is compared as a literal
        ' string.
        Assert.Equal("stubs/ProgramData\Alibre Design\System Files", form.txtfilepath.Text)
        Assert.Equal("Alibre System Files found", form.lblFileopen.Text)
        Assert.Equal(Drawing.Color.DarkGreen, form.lblFileopen.ForeColor)
        ' "*Aluminium, cast,2.70,gram,cm" has five fields: the name's parts are joined.
        Assert.Equal({"Steel", "Aluminium cast", "Copper", "ABS"}, form.lstmat.Items.Cast(Of String))
        Assert.Empty(Boxes)
    End Sub

    <Fact>
    Public Sub Start_WithoutTheFiles_ShowsTheErrorBoxAndTheRedLabel()
        Dim form = Start(files:=False)
        ' Exactly one message is expected, and it stays in English while the label text turns
        ' German.
        Assert.Equal({"Alibre System Files not found! please check the Settings."}, Boxes)
        Assert.Equal("Alibre Dateien nicht gefunden", form.lblFileopen.Text)
        Assert.Equal(Drawing.Color.DarkRed, form.lblFileopen.ForeColor)
    End Sub

    <Fact>
    Public Sub Settings_ShowsItsOwnPage_AndEachPageIsReadAgainOnReturn()
        Dim form = Start()
        Tab(form, form.tabstart)
        Assert.True(form.tabstart.Visible)
        Assert.False(form.tabgewinde.Visible)
        Assert.False(form.tabmaterial.Visible)
        ' Appending after startup shows that the list is read from the file again on entering the
        ' tab, not kept from the first load.
        File.AppendAllText(Mtl, "*Brass,8.5,gram,cm" & vbCrLf)
        Tab(form, form.tabmaterial)
        ' Index 4 is the fifth item, right after the four materials listed at startup.
        Assert.Equal("Brass", form.lstmat.Items(4))
        Tab(form, form.tabgewinde)
        ' Leaving the thread page before changing Thd makes the next visit a return, which must
        ' reread the file.
        Tab(form, form.tabstart)
        File.AppendAllText(Thd, "*M4,0.7,3.3,6H,4,3.2,3.5,6g,4,3.1,3.5,5" & vbCrLf)
        Tab(form, form.tabgewinde)
        ' Index 3 expects three thread entries in the Thd file before the append.
        Assert.Equal("M4", form.lstgewinde.Items(3))
    End Sub

    <Fact>
    Public Sub Browse_ToAFolderWithTheFiles_KeepsSettingsInFrontAndListsThatFoldersMaterials()
        Dim form = Start()
        Tab(form, form.tabstart)
        ' Without MONO_IOMAP the program's backslash path is found as a file of that name beside the folder.
        Dim wahl As String = Path.Combine(Environment.CurrentDirectory, "wahl")
        Directory.CreateDirectory(wahl)
        File.Copy(Mtl, wahl & "\alibre_unicode.mtl")
        ' The extra entry tells this folder's file apart from the startup one in the final list.
        File.AppendAllText(wahl & "\alibre_unicode.mtl", "*Brass,8.5,gram,cm" & vbCrLf)
        form.FolderBrowserDialog1.SelectedPath = wahl
        form.cmbAlibredirSearch.PerformClick()
        ' DoEvents runs the messages queued by the click before the checks.
        Application.DoEvents()
        Assert.Equal(wahl, form.txtfilepath.Text)
        Assert.Equal("Alibre System Files found", form.lblFileopen.Text)
        Assert.Equal(Drawing.Color.DarkGreen, form.lblFileopen.ForeColor)
        Assert.Empty(Boxes)
        Assert.True(form.tabstart.Visible)
        Assert.False(form.tabmaterial.Visible)
        Assert.False(form.tabgewinde.Visible)
        Tab(form, form.tabmaterial)
        Assert.Equal({"Steel", "Aluminium cast", "Copper", "ABS", "Brass"}, form.lstmat.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Comma_TypedIntoAnyField_BecomesAPeriod()
        Dim form = Start()
        Dim felder = form.tabmaterial.Controls.OfType(Of MaskedTextBox).Concat(form.tabgewinde.Controls.OfType(Of MaskedTextBox)).ToList()
        ' 23 is the combined field count of both pages, so adding or removing a field changes it.
        Assert.Equal(23, felder.Count)
        For Each feld In felder
            Dim taste As New KeyPressEventArgs(","c)
            ' OnKeyPress is protected, so reflection raises KeyPress as typing would, and the
            ' handler changes KeyChar in this same args object.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(feld, {taste})
            Assert.Equal("."c, taste.KeyChar)
        Next
    End Sub
End Class
