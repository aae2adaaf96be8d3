' Drives the window as its user does: the buttons are clicked and the combo boxes typed in.
' The Open dialog and the message box are modal, so a timer answers them from inside their loop.
Public Class DXDXSetTests
    Implements IDisposable

    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly form As New DXDXSet

    ' Peaks in mixed order; a space stands for a tab. With 100 ppm the three masses near 1000 are one
    ' group, and with 3 fractions the peaks at fractions 2 and 4 are one window, 9 another.
    Private ReadOnly list As String = Write("list", "1000.05 a 400 b c A 2", "500.00 a 100 b c B 3", "1000.00 a 900 b c A 4", "1000.02 a 200 b c A 9")

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        Directory.Delete(dir, True)
    End Sub

    Private Function Write(name As String, ParamArray lines As String()) As String
        Dim file = Path.Combine(dir, name & ".txt")
        IO.File.WriteAllLines(file, Tabbed(lines))
        Return file
    End Function

    Private Shared Function Tabbed(ParamArray lines As String()) As String()
        Return lines.Select(Function(l) l.Replace(" ", vbTab)).ToArray()
    End Function

    Private Function Output(name As String) As String()
        Return IO.File.ReadAllLines(Path.Combine(dir, name & ".txt"))
    End Function

    Private Function Box(name As String) As ComboBox
        Return form.Controls(name)
    End Function

    Private Shared Function Find(parent As Control, match As Func(Of Control, Boolean)) As Control
        For Each c As Control In parent.Controls
            If match(c) Then Return c
            Dim inner = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ' Clicks the form's button; the modal form it opens gets the file name typed into its focused
    ' box, if one is given, and is closed with its button of that text.
    Private Sub Click(button As String, answer As String, Optional fileName As String = Nothing)
        Dim modal As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   modal = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot form)
                                   If modal Is Nothing Then Return
                                   timer.Stop()
                                   If fileName IsNot Nothing Then Find(modal, Function(c) c.Focused).Text = fileName
                                   CType(Find(modal, Function(c) TypeOf c Is Button AndAlso c.Text = answer), Button).PerformClick()
                               End Sub
        timer.Start()
        CType(form.Controls(button), Button).PerformClick()
        timer.Dispose()
        Assert.NotNull(modal)
    End Sub

    Private Sub LoadAndRun(file As String)
        Click("Button1", "Open", file)
        Click("Button3", "OK")
    End Sub

    <Fact>
    Public Sub StartFillsTheChoicesAndSetsTheDefaults()
        Assert.Equal({4, 5, 16, 24, 16, 24}, Enumerable.Range(1, 6).Select(Function(n) Box("ComboBox" & n).Items.Count))
        Assert.Equal({"100", "3", "A", "1", "B", "24"}, Enumerable.Range(1, 6).Select(Function(n) Box("ComboBox" & n).Text.Trim()))
    End Sub

    <Fact>
    Public Sub LoadReadsEveryLineOfTheChosenList()
        Click("Button1", "Cancel")
        Click("Button1", "Open", list)
        LoadAndRun(Write("other", "700.1 a 5 b c A 1", "600.2 a 6 b c A 3", "650.3 a 7 b c C 2"))
        Assert.Equal(Tabbed("600.2 a 6 b c A 3 3", "650.3 a 7 b c C 2 50", "700.1 a 5 b c A 1 1"), Output("other_Sorted"))
    End Sub

    <Fact>
    Public Sub RunWritesTheSortedAndTheFilteredList()
        CType(form.Controls("Button3"), Button).PerformClick()
        LoadAndRun(list)
        Assert.Equal(Tabbed("500.00 a 100 b c B 3 27", "1000.00 a 900 b c A 4 4", "1000.02 a 200 b c A 9 9", "1000.05 a 400 b c A 2 2"), Output("list_Sorted"))
        Assert.Equal(Tabbed("500.00 a 100 b c B 3 27", "1000.00 a 900 b c A 4 4", "1000.02 a 200 b c A 9 9"), Output("list_Filtered"))
    End Sub

    <Fact>
    Public Sub SettingsChangeTheResult()
        Box("ComboBox1").Text = "10"
        LoadAndRun(list)
        Assert.Equal(Output("list_Sorted"), Output("list_Filtered"))

        Box("ComboBox1").Text = "100"
        Box("ComboBox2").Text = "7"
        Click("Button3", "OK")
        Assert.Equal(Tabbed("500.00 a 100 b c B 3 27", "1000.00 a 900 b c A 4 4"), Output("list_Filtered"))

        Box("ComboBox3").Text = ""
        Box("ComboBox5").Text = ""
        Box("ComboBox4").Text = "2"
        LoadAndRun(list)
        Assert.Equal({"26", "3", "8", "1"}, Output("list_Sorted").Select(Function(l) l.Split(vbTab).Last()))
    End Sub
End Class
