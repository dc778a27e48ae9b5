''' <summary>
''' Form1 as the CAD starts it, in a folder that holds jwc_temp.txt and the shipped curtain_box.dat.
''' These tests change the current folder, so they stand in one class and run one after another.
''' </summary>
Public Class FormTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own fresh random folder
    ''' under the temp path, and Dispose deletes it after that test.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly strHome As String = Directory.GetCurrentDirectory()

    ''' <summary>
    ''' Writing group 1 has scale 2 and text type 3 is 3 wide with spacing 0.5. The CAD's current
    ''' text type is 0, a bare cn0 line. The hp lines carry doubled spaces, as the CAD's can.
    ''' </summary>
    Private Function Start(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Form1
        Directory.CreateDirectory(strFolder)
        ' The copy overwrites any earlier file, so every start reads the shipped settings, unless
        ' a test saves new ones.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "curtain_box.dat"), Path.Combine(strFolder, "curtain_box.dat"), True)
        File.WriteAllLines(Path.Combine(strFolder, "jwc_temp.txt"), {"hs 1 2 1 1 1 1 1 1 1 1 1 1 1 1 1 1",
            "hcw 2 2.5 3 4 5 6 7 8 9 10", "hch 2 2.5 3 4 5 6 7 8 9 10", "hcd 0 0 0.5 0.5 0.5 0.5 0.5 0.5 0.5 0.5",
            "cn0", "lg1", "hp1  " & x1 & "  " & y1, "hp2  " & x2 & "  " & y2})
        ' The folder is changed before the form is made, as the tests then read temp.txt and
        ' curtain_box.dat here by bare name.
        Directory.SetCurrentDirectory(strFolder)
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Button1 must close and dispose the form once it has written temp.txt, and the whole file
    ''' comes back as lines.
    ''' </summary>
    Private Shared Function Execute(form As Form1) As String()
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
        Return File.ReadAllLines("temp.txt")
    End Function

    ''' <summary>
    ''' The inner and outer outline for the shipped sizes along a line 1000 long, turned by
    ''' (cos, sin) about point ① at (x1, y1).
    ''' </summary>
    Private Shared Function Outline(x1 As Double, y1 As Double, c As Double, s As Double) As Double()()
        ' In a frame with ① at the origin and ② at (1000, 0), four segments close the inner box,
        ' which runs 100 past each end and 150 high. The last three form the outer box, 20 further
        ' out and 10 below, with no bottom side.
        Dim segments()() As Double = {New Double() {-100, 0, -100, 150}, New Double() {-100, 150, 1100, 150},
            New Double() {1100, 150, 1100, 0}, New Double() {1100, 0, -100, 0}, New Double() {-120, -10, -120, 170},
            New Double() {-120, 170, 1120, 170}, New Double() {1120, 170, 1120, -10}}
        ' Both ends are turned with the usual rotation matrix and then moved to ①. For example,
        ' with c = 0 and s = 1, the point (1100, 150) goes to (-150, 1100).
        Return segments.Select(Function(p) New Double() {x1 + p(0) * c - p(1) * s, y1 + p(0) * s + p(1) * c,
                                                          x1 + p(2) * c - p(3) * s, y1 + p(2) * s + p(3) * c}).ToArray()
    End Function

    ''' <summary>
    ''' Checks seven lines from index first. Only the first four space-separated fields are
    ''' compared, and each is rounded to 6 decimal places.
    ''' </summary>
    Private Shared Sub AssertOutline(lines As String(), first As Integer, expected As Double()())
        For i = 0 To 6
            Dim actual = lines(first + i).Split(" "c)
            For j = 0 To 3
                Assert.Equal(expected(i)(j), Val(actual(j)), 6)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Start_ShowsSavedSettingsAndStaysOpen()
        Dim form = Start(0, 0, 1000, 0)
        Assert.True(form.Visible)
        ' The text boxes show the shipped curtain_box.dat values in file order, and the combo
        ' indexes come from its later lines.
        Assert.Equal({"100", "100", "10", "150", "20", "KB", "20", "20"}, {form.TextBox1.Text, form.TextBox2.Text,
            form.TextBox3.Text, form.TextBox4.Text, form.TextBox5.Text, form.TextBox6.Text, form.TextBox7.Text, form.TextBox8.Text})
        Assert.Equal({2, 0, 1, 0}, {form.ComboBox3.SelectedIndex, form.ComboBox4.SelectedIndex, form.ComboBox10.SelectedIndex, form.ComboBox11.SelectedIndex})
        Assert.False(form.CheckBox1.Checked)
        form.Close()
    End Sub

    <Fact>
    Public Sub Cancel_ClosesAndWritesNothing()
        Dim form = Start(0, 0, 1000, 0)
        form.Button2.PerformClick()
        Assert.True(form.IsDisposed)
        ' Cancel must not create temp.txt at all.
        Assert.False(File.Exists("temp.txt"))
    End Sub

    <Fact>
    Public Sub Execute_WritesOutlineAndLabel()
        Dim lines = Execute(Start(0, 0, 1000, 0))
        Assert.Equal({"lc2", "lt1"}, lines.Take(2))
        AssertOutline(lines, 2, Outline(0, 0, 1, 0))
        ' Label at the middle, 150 + 20 + scale 2 × type 3 / 2 high; vector scale 2 × (1.5 + 1.5 + 0.5) / 2.
        Assert.Equal({"cc4", "cn3", "ch 500 173 3.5 0 ""KB"}, lines.Skip(9))
    End Sub

    ''' <summary>
    ''' Both calls put ② exactly 1000 from ①, so Outline's fixed 1000-long frame fits and (dx/1000,
    ''' dy/1000) is its (cos, sin).
    ''' </summary>
    <Fact>
    Public Sub Execute_TurnsOutlineWithLine()
        ' ② straight above ①.
        AssertOutline(Execute(Start(0, 0, 0, 1000)), 2, Outline(0, 0, 0, 1))
        ' ② left of and below ①: dx = -600, dy = -800.
        AssertOutline(Execute(Start(100, 200, -500, -600)), 2, Outline(100, 200, -0.6, -0.8))
    End Sub

    <Fact>
    Public Sub Execute_LabelDirectionCurveAndEmptyLabel()
        Dim form = Start(0, 0, 1000, 0)
        form.ComboBox11.SelectedIndex = 1 '②→①
        ' Reversing the label direction keeps its place and only negates the vector.
        Assert.StartsWith("ch 500 173 -3.5 ", Execute(form).Last())
        form = Start(0, 0, 1000, 0)
        form.CheckBox1.Checked = True
        form.TextBox6.Text = ""
        Dim lines = Execute(form)
        Assert.Equal("pl", lines(2))
        Assert.Equal("#", lines.Last())
        ' lc2, lt1, pl, the seven outline lines and # make 11 lines. So an empty label writes no
        ' cc, cn or ch lines.
        Assert.Equal(11, lines.Length)
    End Sub

    <Fact>
    Public Sub DataCheck_RefusesBadInput()
        Dim form = Start(0, 0, 1000, 0)
        Dim dataCheck = GetType(Form1).GetMethod("Data_Check", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim errorNo = GetType(Form1).GetField("intErrorNo", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.True(dataCheck.Invoke(form, Nothing))
        ' Each case pairs a bad value with the error number Data_Check must set. The old text is
        ' put back afterwards, so the next case fails only on its own field.
        For Each bad In {(form.TextBox1, "-1", 1), (form.TextBox4, "99", 4), (form.TextBox5, "14", 2)}
            Dim strOld = bad.Item1.Text
            bad.Item1.Text = bad.Item2
            Assert.False(dataCheck.Invoke(form, Nothing))
            Assert.Equal(bad.Item3, errorNo.GetValue(form))
            bad.Item1.Text = strOld
        Next
        ' No selection in ComboBox3 must fail too, though its error number is not checked.
        form.ComboBox3.SelectedIndex = -1
        Assert.False(dataCheck.Invoke(form, Nothing))
        form.Close()
    End Sub

    <Fact>
    Public Sub Execute_SavesSettingsForNextStart()
        Dim form = Start(0, 0, 1000, 0)
        form.TextBox1.Text = "150"
        form.TextBox6.Text = "BB"
        form.ComboBox3.SelectedIndex = 4
        form.ComboBox10.SelectedIndex = 8
        form.ComboBox11.SelectedIndex = 1
        form.CheckBox1.Checked = True
        Execute(form)
        ' The saved file holds the eight text boxes, then the ComboBox3, 4, 10 and 11 indexes,
        ' then CheckBox1. Lines are trimmed because the written fields may carry padding.
        Assert.Equal({"150", "100", "10", "150", "20", "BB", "20", "20", "4", "0", "8", "1", "True"},
                     File.ReadAllLines("curtain_box.dat").Select(Function(l) l.Trim()))
        ' A new form in the same folder must load what Execute has just saved.
        form = New Form1
        form.Show()
        Assert.Equal({"150", "BB"}, {form.TextBox1.Text, form.TextBox6.Text})
        Assert.Equal({4, 8, 1}, {form.ComboBox3.SelectedIndex, form.ComboBox10.SelectedIndex, form.ComboBox11.SelectedIndex})
        Assert.True(form.CheckBox1.Checked)
        form.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The current folder is restored first, so the process no longer stands in the folder that
        ' is being deleted.
        Directory.SetCurrentDirectory(strHome)
        Directory.Delete(strFolder, True)
    End Sub
End Class
