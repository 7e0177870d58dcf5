Imports System.IO
Imports Xunit

''' <summary>
''' Each test drives the thread page of a newly started main form through the FormTest helpers. The
''' timer answers every message box with Antwort, and the file is read back with Zeilen or Namen.
''' </summary>
Public Class GewindeTests
    Inherits FormTest

    ''' <summary>
    ''' Selecting the page raises tabgewinde_Enter, which reads and parses the thread file. A given
    ''' thdInhalt replaces the sample file first; Nothing keeps the sample file.
    ''' </summary>
    Private Function StartGewinde(Optional thdInhalt As String = Nothing) As Werteditor.frmMain
        Dim form = Start(thdInhalt:=thdInhalt)
        Tab(form, form.tabgewinde)
        Return form
    End Function

    <Fact>
    Public Sub List_PairsThePartnerLine_AndShowsTheTypeAsListEntry()
        Dim form = StartGewinde()
        ' The list holds one name per thread, even where the file has a partner line for it.
        Assert.Equal({"M6", "1/4-20 UNC", "M8x1 Fein"}, form.lstgewinde.Items.Cast(Of String))
        form.lstgewinde.SelectedIndex = 0
        ' The first column comes from the thread's own line and the second from its partner line,
        ' as the saved M6 lines with 6H and 5H show in the next test.
        Assert.Equal("6H", form.txtgwitolleranzinnen.Text)
        Assert.Equal("5H", form.txtgwatolleranzinnen.Text)
        ' File code 5 is the list's fifth entry.
        Assert.Equal("Metric Grob (all Units in mm)", form.txtgwtyp.Text)
        ' A thread without a partner line leaves the second column empty.
        form.lstgewinde.SelectedIndex = 2
        Assert.Equal("1.0", form.txtgwisteigung.Text)
        Assert.Equal("", form.txtgwasteigung.Text)

        ' A name that only begins like the thread's is no partner line, also as the last line.
        File.WriteAllText(Thd, "*M8,1.25,6.8,6H,8,6.6,7.2,6g,8,6.5,7.2,5" & vbCrLf & "*M8x1 Fein,1.0,7.0,6H,8,6.9,7.4,6g,8,6.8,7.3,6")
        ' Only a real entry of the page rereads the file, so the test leaves for tabstart first.
        Tab(form, form.tabstart)
        Tab(form, form.tabgewinde)
        Assert.Equal({"M8", "M8x1 Fein"}, form.lstgewinde.Items.Cast(Of String))
        ' Without the thread file the page is entered without an error.
        File.Delete(Thd)
        Tab(form, form.tabstart)
        Tab(form, form.tabgewinde)
        ' The error path only shows tabstart and does not select it, so the selection stays on the
        ' thread page.
        Assert.Same(form.tabgewinde, form.Tabmain.SelectedTab)
    End Sub

    <Fact>
    Public Sub Edit_FocusInThePage_KeepsTheEntry_AndSaveWritesBothLines()
        Dim form = StartGewinde()
        form.lstgewinde.SelectedIndex = 0
        ' Under Mono this raises the page's Enter again, which must not reload and lock the page.
        Fokus(form.txtgwisteigung)
        Assert.Equal("1.0", form.txtgwisteigung.Text)
        form.txtgwisteigung.Text = "1.25"
        form.txtgwasteigung.Text = "1.1"
        ' Index 9 is the last type in the list, and it is written as code 2000 on both lines.
        form.txtgwtyp.SelectedIndex = 9
        form.cmbgewsave.PerformClick()
        Dim datei = Zeilen(Thd)
        ' The first pitch goes to the thread's own line and the second to its partner line, and
        ' each line keeps its own tolerances.
        Assert.Equal("*M6,1.25,5.0,6H,6.0,4.917,5.350,6g,5.974,4.891,5.324,2000", datei(3))
        Assert.Equal("*M6,1.1,5.0,5H,6.0,4.917,5.350,5g,5.974,4.891,5.324,2000", datei(4))
    End Sub

    <Fact>
    Public Sub Discard_RestoresTheFields_AndLeavesTheFile()
        Dim form = StartGewinde()
        Dim vorher = File.ReadAllBytes(Thd)
        form.lstgewinde.SelectedIndex = 1
        form.txtgwisteigung.Text = "24"
        form.txtgwaaußenaußen.Text = "0.3"
        form.cmbgewreset.PerformClick()
        ' Reset refills the fields from the parsed entry, so the typed values are gone and the
        ' file is not written.
        Assert.Equal("20", form.txtgwisteigung.Text)
        Assert.Equal("0.25", form.txtgwaaußenaußen.Text)
        Assert.Equal(vorher, File.ReadAllBytes(Thd))
    End Sub

    <Fact>
    Public Sub Delete_RemovesBothLines()
        Dim form = StartGewinde()
        form.lstgewinde.SelectedIndex = 0
        ' Delete removes the thread and its partner line together, so no line starting with *M6 is
        ' left.
        form.cmbgewdelete.PerformClick()
        Assert.Equal({"1/4-20 UNC", "M8x1 Fein"}, form.lstgewinde.Items.Cast(Of String))
        Assert.DoesNotContain(Zeilen(Thd), Function(z) z.StartsWith("*M6"))
        ' The next save still pairs each thread with its own partner line.
        form.lstgewinde.SelectedIndex = 0
        form.cmbgewsave.PerformClick()
        ' 1/4-20 UNC is written as two lines, and M8x1 Fein, which has no partner line, as one.
        Assert.Equal({"1/4-20 UNC", "1/4-20 UNC", "M8x1 Fein"}, Zeilen(Thd).Where(Function(z) z.StartsWith("*")).Select(Function(z) z.Split(","c)(0).Substring(1)))
    End Sub

    <Fact>
    Public Sub New_InsertsTwoLinesAtTheChosenPosition()
        Dim form = StartGewinde()
        ' Index 1 is selected before each case, so with three threads the positions are 0, 1 and
        ' 2. After three inserts there are six names, so the end is index 6, with Namen counting
        ' each pair once.
        For Each fall In {("radanfang", 0), ("raddavor", 1), ("raddanach", 2), ("radende", 6)}
            form.lstgewinde.SelectedIndex = 1
            Neu(form.cmbgewnew, fall.Item1)
            form.txtgwname.Text = fall.Item1
            form.txtgwisteigung.Text = "1.5"
            form.txtgwtyp.SelectedIndex = 4
            form.cmbgewsave.PerformClick()
            Assert.Equal(fall.Item2, Namen(Thd).IndexOf(fall.Item1))
            ' Each new thread is written together with a partner line.
            Assert.Equal(2, Zeilen(Thd).Count(Function(z) z.StartsWith("*" & fall.Item1 & ",")))
        Next
        ' Type index 4 is written as code 5, and the fields left empty stay empty between the
        ' commas.
        Assert.Contains("*radende,1.5,,,,,,,,,,5", Zeilen(Thd))
    End Sub

    <Fact>
    Public Sub UnsavedEdit_LeavingTheTabOrSelectingAnotherAsks_YesWrites_NoDropsTheEdit()
        Dim form = StartGewinde()
        ' Every box from here on is answered Yes until Antwort changes.
        Antwort = "Yes"
        ' M8x1 Fein has no partner line.
        form.lstgewinde.SelectedIndex = 2
        Fokus(form.txtgwisteigung)
        form.txtgwisteigung.Text = "1.3"
        ' Leaving the tab with an unsaved edit asks once and then writes the entry, which is the
        ' file's last line here.
        Tab(form, form.tabstart)
        Assert.Equal({"Save Changes?"}, Boxes)
        Assert.StartsWith("*M8x1 Fein,1.3,", Zeilen(Thd).Last())

        Tab(form, form.tabgewinde)
        form.lstgewinde.SelectedIndex = 2
        Fokus(form.txtgwisteigung)
        form.txtgwisteigung.Text = "0.75"
        ' The focus moves to the list first, as a click would, so the text box is left before the
        ' selection changes.
        Fokus(form.lstgewinde)
        form.lstgewinde.SelectedIndex = 0
        Assert.Equal(2, Boxes.Count)
        Assert.StartsWith("*M8x1 Fein,0.75,", Zeilen(Thd).Last())

        ' After No the edit is gone, and leaving the next page asks nothing and writes nothing.
        Fokus(form.txtgwisteigung)
        form.txtgwisteigung.Text = "0.8"
        Antwort = "No"
        ' No drops the 0.8 edit, and the material page is entered with nothing changed.
        Tab(form, form.tabmaterial)
        Dim material = File.ReadAllBytes(Mtl)
        Antwort = "Yes"
        Tab(form, form.tabstart)
        ' Leaving the material page asks nothing, so the count stays at three and the material
        ' file is unchanged.
        Assert.Equal(3, Boxes.Count)
        Assert.Equal(material, File.ReadAllBytes(Mtl))
    End Sub

    <Fact>
    Public Sub Save_ThreeTimes_KeepsEveryHeaderLineAndEntry()
        Dim form = StartGewinde()
        ' Saving the first entry unchanged three times must give back the same lines, header lines
        ' included.
        Dim vorher = Zeilen(Thd)
        For i = 1 To 3
            form.lstgewinde.SelectedIndex = 0
            form.cmbgewsave.PerformClick()
        Next
        Assert.Equal(vorher, Zeilen(Thd))
    End Sub

    <Fact>
    Public Sub TypeCodes_MapToTheListAndBackToTheFile()
        ' The codes are in list order, so list index i maps to codes(i); for example, index 7 maps
        ' to 9 and index 8 maps to 1000.
        Dim codes = {"1", "2", "3", "4", "5", "6", "7", "9", "1000", "2000"}
        Dim inhalt = String.Concat(codes.Select(Function(c) "*T" & c & ",1,2,3,4,5,6,7,8,9,10," & c & vbCrLf))
        Dim form = StartGewinde(inhalt)
        For i = 0 To codes.Length - 1
            form.lstgewinde.SelectedIndex = i
            Assert.Equal(i, form.txtgwtyp.SelectedIndex)
        Next
        form.cmbgewsave.PerformClick()
        ' ReadAllText drops the byte order mark, so the saved text must match the input exactly,
        ' CRLF endings included.
        Assert.Equal(inhalt, File.ReadAllText(Thd))
    End Sub
End Class
