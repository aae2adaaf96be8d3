''' <summary>
''' Reads a tab-separated peak list and tags each line with a position index built from its row
''' letter and column number. It then writes the lines, sorted by the first field's value, to
''' "_Sorted.txt". Next it groups sorted lines whose first-field value lies within a
''' parts-per-million window of the group's first line and orders each group by the index. From each
''' run of indexes within a set spread it writes only the line with the largest third-field value to
''' "_Filtered.txt". Button1 must run first to fill the shared line array and count; the combo boxes
''' feed the window, spread and start row and column through class fields.
''' </summary>
Public Class DXDXSet
    Dim dd, ddd, res, min, tv, hmax As Double
    Dim filename1, filename2, filename3 As String
    Dim dt, rs, re, cs, ce As Integer
    Dim c, r, f, nu, nf As Integer
    Dim line1, line2 As String
    Dim i, i1, i2, i3, i4, i5, imin, ihmax, ic As Integer
    Dim m(), d(), h(), t() As Double
    Dim lu(), lm() As String
    Dim ch As Boolean

    Private Sub DXDXSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Add("10")
        ComboBox1.Items.Add("50")
        ComboBox1.Items.Add("100")
        ComboBox1.Items.Add("1000")
        For i = 0 To 4
            ComboBox2.Items.Add(Str(i + 1))
        Next
        For i = 0 To 15
            ComboBox3.Items.Add(Chr(65 + i))
        Next
        For i = 0 To 23
            ComboBox4.Items.Add(Str(i + 1))
        Next
        For i = 0 To 15
            ComboBox5.Items.Add(Chr(65 + i))
        Next
        For i = 0 To 23
            ComboBox6.Items.Add(Str(i + 1))
        Next
        ' Str(100) yields " 100" and Val ignores the leading space, so dd starts at 100 and dt at
        ' 3.
        ComboBox1.Text = Str(ComboBox1.Items(2))
        ComboBox2.Text = ComboBox2.Items(2)
        ComboBox3.Text = ComboBox3.Items(0)
        ComboBox4.Text = ComboBox4.Items(0)
        ComboBox5.Text = ComboBox5.Items(1)
        ComboBox6.Text = ComboBox6.Items(23)
        dd = Val(ComboBox1.Text)
        dt = Val(ComboBox2.Text)
        ' Subtracting 64 from the character code maps A to 1 through P to 16.
        rs = Asc(ComboBox3.Text) - 64
        cs = Val(ComboBox4.Text)
        re = Asc(ComboBox5.Text) - 64
        ce = Val(ComboBox6.Text)
    End Sub
    Private Sub ComboBox1_Text_change() Handles ComboBox1.TextChanged
        dd = Val(ComboBox1.Text)
    End Sub
    Private Sub ComboBox2_Text_change() Handles ComboBox2.TextChanged
        dt = Val(ComboBox2.Text)
    End Sub
    Private Sub ComboBox3_Text_change() Handles ComboBox3.TextChanged
        ' The empty check keeps Asc from being called on cleared text.
        If ComboBox3.Text <> "" Then rs = Asc(ComboBox3.Text) - 64
    End Sub
    Private Sub ComboBox4_Text_change() Handles ComboBox4.TextChanged
        cs = Val(ComboBox4.Text)
    End Sub
    Private Sub ComboBox5_Text_change() Handles ComboBox5.TextChanged
        If ComboBox5.Text <> "" Then re = Asc(ComboBox5.Text) - 64
    End Sub
    Private Sub ComboBox6_Text_change() Handles ComboBox6.TextChanged
        ce = Val(ComboBox6.Text)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fdlg As New OpenFileDialog()
        fdlg.InitialDirectory = "My documents"
        fdlg.Multiselect = False
        fdlg.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        If fdlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        filename1 = fdlg.FileName
        FileOpen(1, filename1, OpenMode.Input)

        nu = 0
        ' This first pass only counts lines so the arrays can be sized; Seek rewinds to byte 1 for
        ' the second pass that stores them.
        Do While Not EOF(1)
            LineInput(1)
            nu = nu + 1
        Loop
        Seek(1, 1)
        ' Arrays are used from 1 to nu, so slot 0 stays empty.
        ReDim m(nu), lu(nu)
        For i = 1 To nu
            lu(i) = LineInput(1)
        Next
        FileClose(1)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If filename1 = "" Then Exit Sub
        ' The last four characters, such as ".txt", are dropped before the suffix is added.
        filename2 = Mid(filename1, 1, Len(filename1) - 4) & "_Sorted.txt"
        For i = 1 To nu
            lm = Split(lu(i), vbTab)
            m(i) = Val(lm(0))
            c = Val(lm(6))
            r = Asc(lm(5)) - 64
            ' The index counts 24 columns per row from the start cell; with start A1, row B column
            ' 3 gives (2-1)*24+3-1+1 = 27.
            f = (r - rs) * 24 + c - cs + 1
            ' Fields after index 6 are dropped, so the appended index always lands in field 7,
            ' which the filter reads back as t.
            ReDim Preserve lm(6)
            lu(i) = Join(lm, vbTab) & vbTab & Format(f, "####")
        Next
        ' Selection sort by m ascending, swapping each line along with its value.
        For i = 1 To nu
            min = m(i)
            imin = i
            For i1 = i + 1 To nu
                If m(i1) < min Then
                    min = m(i1)
                    imin = i1
                End If
            Next
            m(imin) = m(i)
            m(i) = min
            line1 = lu(imin)
            lu(imin) = lu(i)
            lu(i) = line1
        Next
        FileOpen(2, filename2, OpenMode.Output)
        For i = 1 To nu
            PrintLine(2, lu(i))
        Next
        FileClose(2)

        filename3 = Mid(filename1, 1, Len(filename1) - 4) & "_Filtered.txt"
        FileOpen(3, filename3, OpenMode.Output)
        ReDim m(nu), d(nu), h(nu), t(nu)
        For i = 1 To nu
            lm = Split(lu(i), vbTab)
            m(i) = Val(lm(0))
            ' The window is in the units of m; with dd 100, m 500 gives 0.05.
            d(i) = m(i) / 1000000 * dd
            h(i) = Val(lm(2))
            t(i) = Val(lm(7))
        Next
        For i = 1 To nu
            i2 = i
            ' i2 ends at the last line whose m stays within d(i) of m(i); for the last line the
            ' loop does not run and the group is that line alone.
            For i1 = i + 1 To nu
                If m(i1) - m(i2) > d(i) Then
                    i2 = i1 - 1
                    Exit For
                End If
                If i1 = nu Then i2 = i1
            Next
            ' Selection sort of the group by t, with h and lu swapped alongside; m and d are not
            ' swapped but are not read again inside the group.
            For i1 = i To i2
                min = t(i1)
                imin = i1
                For i3 = i1 + 1 To i2
                    If t(i3) < min Then
                        min = t(i3)
                        imin = i3
                    End If
                Next
                t(imin) = t(i1)
                t(i1) = min
                tv = h(imin)
                h(imin) = h(i1)
                h(i1) = tv
                line1 = lu(imin)
                lu(imin) = lu(i1)
                lu(i1) = line1
            Next
            For i1 = i To i2
                i4 = i1
                For i3 = i1 + 1 To i2
                    ' A sub-run ends at the last line whose t is within dt of the sub-run's first
                    ' t.
                    If t(i3) - t(i4) > dt Then
                        i4 = i3 - 1
                        Exit For
                    End If
                    If i3 = i2 Then i4 = i3
                Next
                hmax = h(i1)
                ihmax = i1
                For i5 = i1 + 1 To i4
                    If h(i5) > hmax Then
                        hmax = h(i5)
                        ihmax = i5
                    End If
                Next
                PrintLine(3, lu(ihmax))
                ' Setting the loop variable makes the next pass start after the sub-run, so each
                ' sub-run prints one line.
                i1 = i4
            Next
            ' Likewise the outer loop resumes after the current group, so groups never overlap.
            i = i2
        Next
        FileClose(3)
        MsgBox("Filtered DX peaklist is written to file:     " & filename3)
    End Sub
End Class
