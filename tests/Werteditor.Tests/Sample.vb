Imports System.IO
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: a new copy of the sample System Files for each test, the main form made
''' as the program's start makes it, and a timer that answers the form's message boxes and folder dialog.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    ' The paths the program builds from the registry stand-in's Common AppData value.
    Protected Const Mtl As String = "stubs/ProgramData\Alibre Design\System Files\alibre_unicode.mtl"
    Protected Const Thd As String = "stubs/ProgramData\Alibre Design\System Files\alibre_unicode.thd"
    ' Texts of the message boxes shown so far, and the button that answers them.
    Protected Boxes As New List(Of String)
    Protected Antwort As String = "No"
    Private WithEvents Uhr As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Copies the sample files (or none) into a new folder, which becomes the current folder
    ''' that the registry stand-in's relative path starts from, and shows the main form.
    ''' </summary>
    Protected Function Start(Optional files As Boolean = True, Optional thdInhalt As String = Nothing) As Werteditor.frmMain
        Dim repo As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(repo, "stubs", "registry"))
            repo = Path.GetDirectoryName(repo.TrimEnd("/"c))
        Loop
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(repo, "stubs", "registry"))
        Dim temp As String = Path.Combine(Path.GetTempPath(), "werteditor-tests-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(temp) Then Directory.Delete(temp, True)
        Directory.CreateDirectory(Path.Combine(temp, "stubs"))
        Environment.CurrentDirectory = temp
        If files Then
            File.Copy(Path.Combine(repo, Mtl), Mtl)
            File.Copy(Path.Combine(repo, Thd), Thd)
        End If
        If thdInhalt IsNot Nothing Then File.WriteAllText(Thd, thdInhalt)
        Uhr.Start()
        Dim app As Object = Werteditor.My.MyProject.Application
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim form As Form = app.GetType().GetProperty("MainForm", flags Or Reflection.BindingFlags.Public).GetValue(app)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Sub Uhr_Tick(sender As Object, e As EventArgs) Handles Uhr.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Boxes.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
            Dim buttons = box.Controls.OfType(Of Button)()
            If buttons.Any(Function(b) b.Text = Antwort) Then buttons.First(Function(b) b.Text = Antwort).PerformClick() Else buttons.First().PerformClick()
        Next
        ' Mono's folder dialog: OK takes the SelectedPath that the test set before the click.
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "DialogForm").ToList()
            dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        Next
    End Sub

    ''' <summary>Moves the focus as a click would, and lets the form handle the events.</summary>
    Protected Sub Fokus(control As Control)
        control.Focus()
        Application.DoEvents()
    End Sub

    Protected Sub Tab(form As Werteditor.frmMain, page As TabPage)
        form.Tabmain.SelectedTab = page
        Application.DoEvents()
    End Sub

    ''' <summary>The lines of a file, without the byte order mark that a save puts first.</summary>
    Protected Function Zeilen(datei As String) As String()
        Return File.ReadAllLines(datei)
    End Function

    ''' <summary>The names of the file's entries in order, a partner line counted once.</summary>
    Protected Function Namen(datei As String) As List(Of String)
        Dim liste As New List(Of String)
        For Each zeile In Zeilen(datei).Where(Function(z) z.StartsWith("*"))
            Dim name = zeile.Substring(1, zeile.IndexOf(",") - 1)
            If liste.Count = 0 OrElse liste.Last() <> name Then liste.Add(name)
        Next
        Return liste
    End Function

    ''' <summary>Clicks New and answers the position dialog with the named radio button.</summary>
    Protected Sub Neu(neuButton As Button, position As String)
        neuButton.PerformClick()
        Application.DoEvents()
        Dim dialog = Werteditor.My.MyProject.Forms.frmneu
        CType(dialog.GroupBox1.Controls(position), RadioButton).Checked = True
        dialog.cmdnew.PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Stop()
        Werteditor.My.MyProject.Forms.frmneu = Nothing
        Werteditor.My.MyProject.Forms.frmMain = Nothing
    End Sub
End Class
