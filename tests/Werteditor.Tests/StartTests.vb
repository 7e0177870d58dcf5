Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub Start_MakesTheDefaultFormFindsTheFilesAndListsTheMaterials()
        Dim form = Start()
        Assert.Same(form, Werteditor.My.MyProject.Forms.frmMain)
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
        File.AppendAllText(Mtl, "*Brass,8.5,gram,cm" & vbCrLf)
        Tab(form, form.tabmaterial)
        Assert.Equal("Brass", form.lstmat.Items(4))
        Tab(form, form.tabgewinde)
        Tab(form, form.tabstart)
        File.AppendAllText(Thd, "*M4,0.7,3.3,6H,4,3.2,3.5,6g,4,3.1,3.5,5" & vbCrLf)
        Tab(form, form.tabgewinde)
        Assert.Equal("M4", form.lstgewinde.Items(3))
    End Sub

    <Fact>
    Public Sub Comma_TypedIntoAnyField_BecomesAPeriod()
        Dim form = Start()
        Dim felder = form.tabmaterial.Controls.OfType(Of MaskedTextBox).Concat(form.tabgewinde.Controls.OfType(Of MaskedTextBox)).ToList()
        Assert.Equal(23, felder.Count)
        For Each feld In felder
            Dim taste As New KeyPressEventArgs(","c)
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(feld, {taste})
            Assert.Equal("."c, taste.KeyChar)
        Next
    End Sub
End Class
