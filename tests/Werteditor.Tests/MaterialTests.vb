Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test starts the main form with the sample files, then checks the material list and the
''' material file after the page's buttons and selections.
''' </summary>
Public Class MaterialTests
    Inherits FormTest

    <Fact>
    Public Sub Edit_FocusInThePage_KeepsTheEntry_AndSaveWritesIt()
        Dim form = Start()
        ' Selecting an entry runs load_material, which fills and unlocks the fields and records
        ' oldindex.
        form.lstmat.SelectedIndex = 0
        ' Under Mono this raises the page's Enter again, which must not reload and lock the page.
        Fokus(form.txtmatdichte)
        Assert.Equal("7.85", form.txtmatdichte.Text)
        form.txtmatdichte.Text = "7.9"
        form.txtmatmasse.Text = "kilogram"
        form.txtmatlänge.Text = "mm"
        form.cmbMatsave.PerformClick()
        ' Line index 3 holds the first entry. The list name stays Steel because only the other
        ' fields changed.
        Assert.Equal("*Steel,7.9,kilogram,mm", Zeilen(Mtl)(3))
        Assert.Equal("Steel", form.lstmat.Items(0))
    End Sub

    <Fact>
    Public Sub Discard_RestoresTheFields_AndLeavesTheFile()
        Dim form = Start()
        Dim vorher = File.ReadAllBytes(Mtl)
        form.lstmat.SelectedIndex = 1
        form.txtmatdichte.Text = "9"
        form.txtmatname.Text = "Zinc"
        ' Reset runs load_material again, so the fields are refilled from content and the file is
        ' not written.
        form.cmbMatreset.PerformClick()
        ' The stored name comes from the file's "Aluminium, cast". Splitting gives five fields,
        ' and the two before the last three are joined without the comma.
        Assert.Equal("Aluminium cast", form.txtmatname.Text)
        Assert.Equal("2.70", form.txtmatdichte.Text)
        Assert.Equal(vorher, File.ReadAllBytes(Mtl))
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheEntryFromListAndFile()
        Dim form = Start()
        form.lstmat.SelectedIndex = 2
        ' Delete marks Copper with 0. save_material writes the other entries, removes the mark
        ' from content and rebuilds the list.
        form.cmbMatdel.PerformClick()
        Assert.Equal({"Steel", "Aluminium cast", "ABS"}, form.lstmat.Items.Cast(Of String))
        Assert.Equal({"Steel", "Aluminium cast", "ABS"}, Namen(Mtl))
    End Sub

    <Fact>
    Public Sub New_InsertsAtTheChosenPosition()
        Dim form = Start()
        ' Index 1 is selected each time, so with four entries at the start the positions are 0, 1
        ' and 2. After three inserts there are seven entries, so the end is index 7.
        For Each fall In {("radanfang", 0), ("raddavor", 1), ("raddanach", 2), ("radende", 7)}
            form.lstmat.SelectedIndex = 1
            Neu(form.cmbMatneu, fall.Item1)
            form.txtmatname.Text = fall.Item1
            form.txtmatdichte.Text = "1.5"
            form.txtmatmasse.Text = "gram"
            form.txtmatlänge.Text = "cm"
            form.cmbMatsave.PerformClick()
            Assert.Equal(fall.Item2, Namen(Mtl).IndexOf(fall.Item1))
        Next
        Assert.Contains("*radende,1.5,gram,cm", Zeilen(Mtl))
    End Sub

    <Fact>
    Public Sub New_Cancelled_SaveEditsTheSelectedEntry()
        Dim form = Start()
        form.cmbMatneu.PerformClick()
        Application.DoEvents()
        ' Cancelling the position dialog is expected to leave newpos at -1, so the later save
        ' edits the selected entry instead of inserting a new one.
        Werteditor.My.MyProject.Forms.frmneu.cmdabort.PerformClick()
        Application.DoEvents()
        form.lstmat.SelectedIndex = 2
        form.txtmatdichte.Text = "8.9"
        form.cmbMatsave.PerformClick()
        Assert.Equal({"Steel", "Aluminium cast", "Copper", "ABS"}, Namen(Mtl))
        ' Entry 2 is on line index 5, because the first entry is on index 3.
        Assert.Equal("*Copper,8.9,kilogram,mm", Zeilen(Mtl)(5))
    End Sub

    <Fact>
    Public Sub UnsavedEdit_SelectingAnotherEntryAsks_YesWrites_NoDoesNot()
        Dim form = Start()
        form.lstmat.SelectedIndex = 0
        Fokus(form.txtmatdichte)
        form.txtmatdichte.Text = "8"
        ' Leaving the density field sets changed, so the next selection asks before it loads.
        Fokus(form.lstmat)
        Antwort = "Yes"
        form.lstmat.SelectedIndex = 1
        Assert.Equal({"Save Changes?"}, Boxes)
        ' The edit is written to oldindex 0, not to the entry just selected.
        Assert.Equal("*Steel,8,gram,cm", Zeilen(Mtl)(3))

        Dim vorher = File.ReadAllBytes(Mtl)
        form.lstmat.SelectedIndex = 3
        Fokus(form.txtmatdichte)
        form.txtmatdichte.Text = "9"
        Fokus(form.lstmat)
        Antwort = "No"
        form.lstmat.SelectedIndex = 2
        Assert.Equal(2, Boxes.Count)
        ' No skips the save, and load_material then resets changed, so the file stays byte for
        ' byte the same.
        Assert.Equal(vorher, File.ReadAllBytes(Mtl))
    End Sub

    <Fact>
    Public Sub Save_ThreeTimes_KeepsEveryHeaderLineAndEntry()
        Dim vorher As String() = Nothing
        Dim form = Start()
        vorher = Zeilen(Mtl)
        For i = 1 To 3
            form.lstmat.SelectedIndex = 0
            ' Each save rewrites the header comments first and then all entries in order.
            form.cmbMatsave.PerformClick()
        Next
        ' Only the name with a comma is written back joined.
        Assert.Equal(vorher.Select(Function(z) z.Replace("Aluminium, cast", "Aluminium cast")), Zeilen(Mtl))
    End Sub
End Class
