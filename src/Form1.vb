''' <summary>
''' Turns values read from a CAD helper file plus the user's form inputs into a text file of drawing
''' commands for a box outline with an optional label. On load, Form1_Load restores the last inputs
''' with Load_Setting and then reads jwc_temp.txt through Jwc_Temp_Get into the form-level fields.
''' If that read does not finish, the form closes. Button1_Click checks the inputs with Data_Check
''' and takes two "hp" points, a scale and character sizes from those fields. It builds the
''' rectangles, writes temp.txt, saves the inputs with Save_Setting and closes.
''' </summary>
Public Class Form1
    Dim strFoldName As String
    Dim intFreeFile As Integer

    ''' <summary>
    ''' Collects every output line in Button1_Click before the whole buffer is printed to temp.txt
    ''' in one call.
    ''' </summary>
    Dim strWriteBuff As New System.Text.StringBuilder '書き込むデータ


    ''' <summary>
    ''' Filled from the strHs entry for the default group. It scales the label's vertical offset and
    ''' its half-width vector.
    ''' </summary>
    Dim dblMagnification As Double '現尺を表示用に変換してその倍率
    Dim dblHiritsu As Double '開閉比率
    Dim dblKitenKakudo As Double '基点開度
    ''' <summary>
    ''' 4·atan(1) equals π. It is used for the degree and radian conversions in Button1_Click.
    ''' </summary>
    Dim dblPai As Double = 4 * Math.Atan(1) 'パイ

    ''' <summary>
    ''' Set to True only after Jwc_Temp_Get reads the whole file. Form1_Load closes the form while
    ''' it stays False.
    ''' </summary>
    Dim blnJw_Temp_Get As Boolean

    ' cn0郡、文字種、文字縦横、大文字小文字の比、
    ' lg0郡
    Dim strZikuKaku As String
    ''' <summary>
    ''' The split arrays below keep the command token at index 0, so value n of a line sits at index
    ''' n.
    ''' </summary>
    Dim strHani() As String
    ''' <summary>
    ''' Starts with one empty column 0. Each "hp" line appends a column holding its first three
    ''' tokens, so column 1 is the first point read and column 2 the second.
    ''' </summary>
    Dim strHp(2, 0) As String
    Dim strZumenSize As String
    '-----------------
    Dim strHs() As String
    Dim strHcw() As String
    Dim strHch() As String
    Dim strHcd() As String
    ''' <summary>
    ''' Scratch array for the current "hp" line before it is copied into a new strHp column.
    ''' </summary>
    Dim strHp1() As String
    Dim strHcc() As String 'hczコマンドによる設定
    Dim cn0() As String 'cn0コマンド用

    ' cn*、lg*、ly*、ほか
    Dim strJwc_Temp_FileName As String
    Dim strDefFontName As String
    Dim strFontName As String
    Dim strDefMojiType As String
    Dim strMojiType As String
    Dim strDefGlay As String
    Dim strGlay As String
    Dim strDefLay As String
    Dim strLay As String
    Dim strDefLineColor As String
    Dim strLineColor As String
    Dim strDefLineType As String
    Dim strLineType As String
    Dim strDefLineWide As String
    Dim strLineWide As String
    Dim strMojiKiten As String
    Dim strSolidColor As String

    ' lg*において専用にしたもの
    Dim strZukeiType As String
    ''' <summary>
    ''' Sixteen slots, indexed by a single group digit parsed from "lg" lines.
    ''' </summary>
    Dim strGlayName(15) As String
    Dim strLayName(15, 15) As String
    Dim intGlayProtect(15) As Integer
    Dim intLayProtect(15, 15) As Integer
    
    ''' <summary>
    ''' Message table filled in Data_Check and indexed by intErrorNo when validation fails.
    ''' </summary>
    Dim strErrorStr(5) As String
    Dim intErrorNo As Integer
    
    ''' <summary>
    ''' Reads jwc_temp.txt line by line and dispatches on line length. A one-character line, a
    ''' two-character line, a three-character line, or a longer line each select a different command
    ''' table. Lines that match nothing are skipped. Settings seen before a "#" line go to the
    ''' strDef… fields, and those after it go to the plain fields.
    ''' </summary>
    Private Sub Jwc_Temp_Get()
        Dim blnJwc_Temp_External As Boolean '20xx/02 add
        Dim blnDefaults_Get As Boolean 'defaults情報を有効にする場合
        Dim blnMs_Get As Boolean
        Dim f As Integer, t As Integer 'lg0６と1６の確認

        ' FreeFile returns the next unused file number, so this handle cannot clash with one
        ' already open.
        Dim intFileIndex As Integer = FreeFile()
        Try
            FileOpen(intFileIndex, strFoldName & "jwc_temp.txt", OpenMode.Input, OpenAccess.Read, OpenShare.LockWrite)
            ' Reading stops at end of file. An empty file leaves every field at its prior value
            ' but still sets blnJw_Temp_Get.
            Do Until EOF(intFileIndex)
                Dim strLine As String
                strLine = LineInput(intFileIndex)
                Select Case Len(strLine)
                    Case 1
                        Select Case strLine
                            ' A lone "#" flips later lg/ly/lc/lt/lw/cn/cn" values from the strDef…
                            ' fields to the plain fields and clears the "pl" and "ms" flags.
                            Case "#"
                                blnDefaults_Get = True
                                blnMs_Get = False
                                blnJwc_Temp_External = False '20xx/02 add
                        End Select
                    Case 2
                        Dim strCom2 As String = strLine.Substring(0, 2)
                        Select Case strCom2
                            Case "hq"
                            Case "pl"
                                blnJwc_Temp_External = True
                            Case "z1", "z2", "z3", "z4", "z5"
                                ' Keeps the whole two-character token, for example "z3".
                                strZukeiType = strLine.Substring(0, 2)
                        End Select
                    Case 3
                        Dim strCom2 As String = strLine.Substring(0, 2)
                        Select Case strCom2
                            ' Three-character lines are a two-letter command followed by one value
                            ' character. For example, "lgA" stores "A", which Button1_Click later
                            ' reads as hexadecimal group 10.
                            Case "lg"
                                If blnDefaults_Get Then 'defaults情報を含む場合
                                    strGlay = Microsoft.VisualBasic.Right(strLine, 1)
                                Else
                                    strDefGlay = Microsoft.VisualBasic.Right(strLine, 1)
                                End If
                            Case "ly"
                                If blnDefaults_Get Then 'defaults情報を含む場合
                                    strLay = Microsoft.VisualBasic.Right(strLine, 1)
                                Else
                                    strDefLay = Microsoft.VisualBasic.Right(strLine, 1)
                                End If
                            Case "lc"
                                If blnDefaults_Get Then 'defaults情報を含む場合
                                    ' Mid from position 3 keeps everything after "lc", so for
                                    ' example "lc5" stores "5".
                                    strLineColor = Microsoft.VisualBasic.Mid(strLine, 3)
                                Else
                                    strDefLineColor = Microsoft.VisualBasic.Mid(strLine, 3)
                                End If
                            Case "lt"
                                If blnDefaults_Get Then 'defaults情報を含む場合
                                    strLineType = Microsoft.VisualBasic.Right(strLine, 1)
                                Else
                                    strDefLineType = Microsoft.VisualBasic.Right(strLine, 1)
                                End If
                            Case "lw"
                                If blnDefaults_Get Then 'defaults情報を含む場合
                                    strLineWide = Microsoft.VisualBasic.Right(strLine, 1)
                                Else
                                    strDefLineWide = Microsoft.VisualBasic.Right(strLine, 1)
                                End If
                            Case "cn"
                                Dim strJi As String = Microsoft.VisualBasic.Mid(strLine, 3)
                                Select Case strJi
                                    Case "0"
                                        If blnDefaults_Get Then 'defaults情報を含む場合
                                            strMojiType = "0"
                                        Else
                                            strDefMojiType = "0"
                                        End If
                                        cn0 = strLine.Split(" ")
                                        If blnDefaults_Get Then 'defaults情報を含む場合
                                            strMojiType = Microsoft.VisualBasic.Mid(strLine, 3, 1)
                                        Else
                                            If UBound(cn0) >= 3 Then '大きさを含む場合
                                                strHcw(0) = cn0(0)
                                                strHch(0) = cn0(1)
                                                strHcd(0) = cn0(2)
                                                strHcc(0) = cn0(3)
                                            End If
                                            strDefMojiType = Microsoft.VisualBasic.Mid(strLine, 3, 1)
                                        End If
                                    Case Else
                                        If blnDefaults_Get Then 'defaults情報を含む場合
                                            strMojiType = Microsoft.VisualBasic.Mid(strLine, 3)
                                        Else
                                            strDefMojiType = Microsoft.VisualBasic.Mid(strLine, 3)
                                        End If
                                End Select
                            Case "cc"
                                strMojiKiten = Microsoft.VisualBasic.Right(strLine, 1)
                            Case "ms"
                                blnMs_Get = True
                        End Select
                        '
                        '       以上、        ' 第3パラメータまで
                        '
                        '       以下、        '　「hzs」など以降
                        '
                    Case Else
                        ' Lines of four or more characters are matched first on their three-letter
                        ' prefix. The same line then passes through a second Select on its
                        ' two-letter prefix, which is why "hp", "hn", "hk" and "hs" are kept out
                        ' of the block above.
                        Dim strCom2 As String = strLine.Substring(0, 3)
                        Select Case strCom2
                            Case "hzs"
                                ' Skips "hzs" and the separator, so "hzs A3" stores "A3".
                                strZumenSize = Microsoft.VisualBasic.Mid(strLine, 5)
                            Case "hcw"
                                ' These keep every space-separated token. For example, "hcw 2 3 4"
                                ' gives strHcw(1)="2", so character type n reads index n.
                                strHcw = strLine.Split(" ")
                            Case "hch"
                                strHch = strLine.Split(" ")
                            Case "hcd"
                                strHcd = strLine.Split(" ")
                            Case "hcc"
                                strHcc = Split2.Split(strLine, " ")
                            Case "fil"
                                strJwc_Temp_FileName = Microsoft.VisualBasic.Mid(strLine, 6)
                            Case "cn"""
                                If blnDefaults_Get Then 'defaults情報を含む場合
                                    ' Skips the 'cn"' prefix and keeps the font name that follows
                                    ' it.
                                    strFontName = Microsoft.VisualBasic.Mid(strLine, 4)
                                Else
                                    strDefFontName = Microsoft.VisualBasic.Mid(strLine, 4)
                                End If
                            Case "lc1"
                                strSolidColor = Microsoft.VisualBasic.Mid(strLine, 6)

                        End Select
                        '
                        '       以下の処理は次の「Selectブロック」に入れてはならない。
                        '
                        Dim strCom As String = Microsoft.VisualBasic.Left(strLine, 2)
                        Select Case strCom
                            Case "hp"
                                strHp1 = Split2.Split(strLine, " ")
                                ' ReDim Preserve may only grow the last dimension, so points are
                                ' stored as columns. Each new column index is UBound(strHp, 2).
                                ReDim Preserve strHp(2, UBound(strHp, 2) + 1) '配列を保存し再定義
                                strHp(0, UBound(strHp, 2)) = strHp1(0)
                                strHp(1, UBound(strHp, 2)) = strHp1(1)
                                strHp(2, UBound(strHp, 2)) = strHp1(2)
                            Case "hn"
                                strHani = strLine.Split(" ")
                            Case "hk"
                                ' Keeps the text after "hk" and its separator.
                                strZikuKaku = Microsoft.VisualBasic.Mid(strLine, 4)
                            Case "hs"
                                strHs = strLine.Split(" ")
                            Case "ch", "cv", "cs", "cr", "co", "cp", "ct", "ck", "cz", "c2", "lg", "ly" '※他にもあり
                            Case "sl", "sc", "se", "so", "sg" '※他にもあり
                            Case "lg"
                                Dim strCom3 As String = Microsoft.VisualBasic.Left(strLine, 3)
                                If strCom3 = "lgn" Then
                                    strGlayName(f) = Microsoft.VisualBasic.Left(strLine, 4)
                                Else
                                    f = Microsoft.VisualBasic.Mid(strLine, 3, 1)
                                    intGlayProtect(f) = Microsoft.VisualBasic.Left(strLine, 5)
                                End If
                            Case "ly"
                                Dim strCom3 As String = Microsoft.VisualBasic.Left(strLine, 3)
                                If strCom3 = "lyn" Then
                                    strLayName(f, t) = Microsoft.VisualBasic.Left(strLine, 4)
                                Else
                                    t = Microsoft.VisualBasic.Mid(strLine, 3, 1)
                                    intLayProtect(f, t) = Microsoft.VisualBasic.Left(strLine, 4)
                                End If
                            Case "BL"
                        End Select
                        Dim strCom9 As String = Microsoft.VisualBasic.Left(strLine, 1)
                        Select Case strCom9
                            Case " "
                            Case Else
                        End Select
                End Select '選択されない行は無視される。
            Loop
            ' FileClose with no argument closes every file opened through these functions. The
            ' Finally block repeats it on the error path.
            FileClose()
            blnJw_Temp_Get = True
        Catch er As System.IO.FileNotFoundException
            ' Only a missing file is caught here. blnJw_Temp_Get then stays False, so Form1_Load
            ' closes the form.
            MessageBox.Show("ファイル 【 JWC_TEMP.TXT 】 がありません。" & vbCrLf & vbCrLf & _
                                   "単独で実行したか、システムに異常が考えられます。" & vbCrLf & vbCrLf & _
                                   "このまま実行できないので終了します。", Me.Text, MessageBoxButtons.OK)
            Exit Sub
        Finally
            FileClose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The second assignment overrides the first, so every file name is used as a relative path
        ' from the current directory.
        strFoldName = "d:\jww\test\"
        strFoldName = "" '実行する場合
        ' The previous inputs are restored before jwc_temp.txt is read. A missing settings file
        ' only shows a message and does not stop loading.
        Load_Setting() '前回の設定を読み込む。
        Jwc_Temp_Get()
        If blnJw_Temp_Get = False Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads curtain_box.dat as 13 lines in a fixed order: eight text boxes, four combo indexes and
    ''' the check box. Save_Setting writes the same order, so the two must change together.
    ''' </summary>
    Private Sub Load_Setting()
        Dim intFileIndex = FreeFile()
        Dim strData As String
        Try
            FileOpen(intFileIndex, strFoldName & "curtain_box.dat", OpenMode.Input, OpenAccess.Read, OpenShare.LockWrite)
            strData = LineInput(intFileIndex)
            TextBox1.Text = strData
            strData = LineInput(intFileIndex)
            TextBox2.Text = strData
            strData = LineInput(intFileIndex)
            TextBox3.Text = strData
            strData = LineInput(intFileIndex)
            TextBox4.Text = strData
            strData = LineInput(intFileIndex)
            TextBox5.Text = strData
            strData = LineInput(intFileIndex)
            TextBox6.Text = strData
            strData = LineInput(intFileIndex)
            TextBox7.Text = strData
            strData = LineInput(intFileIndex)
            TextBox8.Text = strData
            strData = LineInput(intFileIndex)
            ' The line's string is converted implicitly to the index. For example, "2" selects the
            ' third item.
            ComboBox3.SelectedIndex = strData
            strData = LineInput(intFileIndex)
            ComboBox4.SelectedIndex = strData
            strData = LineInput(intFileIndex)
            ComboBox10.SelectedIndex = strData
            strData = LineInput(intFileIndex)
            ComboBox11.SelectedIndex = strData
            strData = LineInput(intFileIndex)
            ' The implicit conversion accepts the "True" or "False" text that Save_Setting writes
            ' for Checked.
            CheckBox1.Checked = strData
        Catch ex As IO.FileNotFoundException
            MessageBox.Show("初期設定ファイル 【 curtain_box.dat 】 がありません。" & vbCrLf & vbCrLf & _
                                   "【 curtain_box.exe 】 と同じフォルダに【 curtain_box.dat 】が必要です。", Me.Text, MessageBoxButtons.OK)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
            Exit Sub
        Finally
            FileClose()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites curtain_box.dat from the current controls in Load_Setting's order. OpenMode.Output
    ''' replaces any earlier contents.
    ''' </summary>
    Private Sub Save_Setting()
        Dim intFileIndex = FreeFile()
        Try
            FileOpen(intFileIndex, strFoldName & "curtain_box.dat", OpenMode.Output, OpenAccess.Default, OpenShare.LockWrite)
            PrintLine(intFileIndex, TextBox1.Text)
            PrintLine(intFileIndex, TextBox2.Text)
            PrintLine(intFileIndex, TextBox3.Text)
            PrintLine(intFileIndex, TextBox4.Text)
            PrintLine(intFileIndex, TextBox5.Text)
            PrintLine(intFileIndex, TextBox6.Text)
            PrintLine(intFileIndex, TextBox7.Text)
            PrintLine(intFileIndex, TextBox8.Text)
            PrintLine(intFileIndex, ComboBox3.SelectedIndex)
            PrintLine(intFileIndex, ComboBox4.SelectedIndex)
            PrintLine(intFileIndex, ComboBox10.SelectedIndex)
            PrintLine(intFileIndex, ComboBox11.SelectedIndex)
            PrintLine(intFileIndex, CheckBox1.Checked)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
            Exit Sub
        Finally
            FileClose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the drawing in a frame where the second hp point is moved onto the horizontal through
    ''' the first. The points are then passed to Rotation.MojiRotation with the first point as the
    ''' pivot and the measured angle. Finally it writes temp.txt, saves the inputs and closes the
    ''' form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dblLineLenth As Double
        Dim dblX, dblY As Double
        Dim dblK(1, 3) As Double  '角度 cos 1.25 sin 1.25    ,0.25 fai 0 to 2
        Dim dblK_mojiten_X, dblK_mojiten_Y As Double   'cos 0.5 ,sin 0.5  角度 cos 0.5 + 補正 ,sin 0.5
        Dim dblS(1, 3) As Double '基点座標
        Dim intFileIndex As Integer
        ' Any failed check shows the message chosen by intErrorNo, and nothing is written.
        If Data_Check() = False Then
            MsgBox(strErrorStr(intErrorNo), vbCritical, Me.Text)
            Exit Sub
        End If
        ' The 0-based combo index becomes a 1-based character type. That type selects the strHcw
        ' and strHcd entries and also the label's height term.
        strDefMojiType = ComboBox3.SelectedIndex + 1
        ' strDefGlay is one hex digit, and the +1 skips the "hs" token. For example, group "A"
        ' gives Val("&hA")=10 and reads strHs(11).
        dblMagnification = strHs(Val("&h" & strDefGlay) + 1)

        dblK_mojiten_X = strHp(1, 1)
        dblK_mojiten_Y = strHp(2, 1)
        dblX = strHp(1, 2)
        dblY = strHp(2, 2)
        Dim dblS_mojiten_Angle As Double
        ' Atan returns only −90 to 90 degrees, so the If below handles a second point left of the
        ' first. Example: from (0,0) to (−1,1), atan(−1) gives −45, which becomes 135. When dx is
        ' 0, the double division gives ±Infinity and therefore ±90.
        dblS_mojiten_Angle = Math.Atan((dblY - dblK_mojiten_Y) / (dblX - dblK_mojiten_X)) * 180 / dblPai
        If (dblX - dblK_mojiten_X) < 0 Then
            If (dblY - dblK_mojiten_Y) < 0 Then
                dblS_mojiten_Angle = -180 + dblS_mojiten_Angle
            ElseIf (dblY - dblK_mojiten_Y) > 0 Then
                dblS_mojiten_Angle = 180 + dblS_mojiten_Angle
            ElseIf (dblY - dblK_mojiten_Y) = 0 Then
                dblS_mojiten_Angle = 180
            End If
        End If
        dblLineLenth = Math.Sqrt((dblY - dblK_mojiten_Y) ^ 2 + (dblX - dblK_mojiten_X) ^ 2)
        ' The second point is placed at the same distance straight to the right of the first, so
        ' all the offsets below can be added along the axes.
        dblX = dblK_mojiten_X + dblLineLenth 'rotation
        dblY = dblK_mojiten_Y 'rotation
        ' Inner rectangle corners: 0 is the left base, 1 the left top, 2 the right top and 3 the
        ' right base. TextBox1 and TextBox2 widen it to the left and right, and TextBox4 sets the
        ' height.
        dblS(0, 0) = dblK_mojiten_X - Val(TextBox1.Text)
        dblS(1, 0) = dblK_mojiten_Y
        dblS(0, 1) = dblK_mojiten_X - Val(TextBox1.Text)
        dblS(1, 1) = dblK_mojiten_Y + Val(TextBox4.Text)
        dblS(0, 2) = dblX + Val(TextBox2.Text)
        dblS(1, 2) = dblY + Val(TextBox4.Text)
        dblS(0, 3) = dblX + Val(TextBox2.Text)
        dblS(1, 3) = dblY
        ' Outer frame: TextBox7 and TextBox8 add to the sides, TextBox3 drops the base, and
        ' TextBox5 raises the top. In the top's y value, −TextBox3 and +TextBox3 cancel, leaving
        ' y1+TextBox4+TextBox5.
        dblK(0, 0) = dblK_mojiten_X - Val(TextBox1.Text) - Val(TextBox7.Text)
        dblK(1, 0) = dblK_mojiten_Y - Val(TextBox3.Text)
        dblK(0, 1) = dblK_mojiten_X - Val(TextBox1.Text) - Val(TextBox7.Text)
        dblK(1, 1) = dblK_mojiten_Y - Val(TextBox3.Text) + Val(TextBox3.Text) + Val(TextBox4.Text) + Val(TextBox5.Text)
        dblK(0, 2) = dblX + Val(TextBox2.Text) + Val(TextBox8.Text)
        dblK(1, 2) = dblY + Val(TextBox4.Text) + Val(TextBox5.Text)
        dblK(0, 3) = dblX + Val(TextBox2.Text) + Val(TextBox8.Text)
        dblK(1, 3) = dblY - Val(TextBox3.Text)

        Dim dblMojitenX As Double
        Dim dblMojitenY As Double
        ' The label sits centred above the outer top. For example, with type 3 and magnification
        ' 1, it sits 1.5 above that top.
        dblMojitenX = (dblK_mojiten_X + dblX) / 2  '固定
        dblMojitenY = dblK_mojiten_Y + Val(TextBox4.Text) + Val(TextBox5.Text) + dblMagnification * Val(strDefMojiType) * 1 / 2
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblX, dblY, dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblS(0, 0), dblS(1, 0), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblS(0, 1), dblS(1, 1), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblS(0, 2), dblS(1, 2), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblS(0, 3), dblS(1, 3), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblK(0, 0), dblK(1, 0), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblK(0, 1), dblK(1, 1), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblK(0, 2), dblK(1, 2), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblK(0, 3), dblK(1, 3), dblS_mojiten_Angle)
        Rotation.MojiRotation(dblK_mojiten_X, dblK_mojiten_Y, dblMojitenX, dblMojitenY, dblS_mojiten_Angle)
        
        ' Colour and line-type numbers are the 1-based combo positions, for example index 0 writes
        ' "lc1".
        strWriteBuff.Append("lc" & ComboBox10.SelectedIndex + 1 & vbCrLf)
        strWriteBuff.Append("lt" & ComboBox4.SelectedIndex + 1 & vbCrLf)
        ' When checked, the segments are wrapped between a "pl" line and a "#" line.
        If CheckBox1.Checked Then strWriteBuff.Append("pl" & vbCrLf)
        ' Each line is one segment "x1 y1 x2 y2". The inner rectangle closes with four segments,
        ' and the outer frame uses three, so its base stays open.
        strWriteBuff.Append(dblS(0, 0) & " " & dblS(1, 0) & " " & dblS(0, 1) & " " & dblS(1, 1) & vbCrLf)
        strWriteBuff.Append(dblS(0, 1) & " " & dblS(1, 1) & " " & dblS(0, 2) & " " & dblS(1, 2) & vbCrLf)
        strWriteBuff.Append(dblS(0, 2) & " " & dblS(1, 2) & " " & dblS(0, 3) & " " & dblS(1, 3) & vbCrLf)
        strWriteBuff.Append(dblS(0, 3) & " " & dblS(1, 3) & " " & dblS(0, 0) & " " & dblS(1, 0) & vbCrLf)
        strWriteBuff.Append(dblK(0, 0) & " " & dblK(1, 0) & " " & dblK(0, 1) & " " & dblK(1, 1) & vbCrLf)
        strWriteBuff.Append(dblK(0, 1) & " " & dblK(1, 1) & " " & dblK(0, 2) & " " & dblK(1, 2) & vbCrLf)
        strWriteBuff.Append(dblK(0, 2) & " " & dblK(1, 2) & " " & dblK(0, 3) & " " & dblK(1, 3) & vbCrLf)
        If CheckBox1.Checked Then strWriteBuff.Append("#" & vbCrLf)
        If Not TextBox6.Text = "" Then 'あり
            ' The label needs "cc4" and the "cn" type line before the "ch" line that places it.
            strWriteBuff.Append("cc4" & vbCrLf)    '縦 横 比１ｖ
            strWriteBuff.Append("cn" & ComboBox3.SelectedIndex + 1 & vbCrLf) 'chコマンドの前に必要となる。
            Dim dblTyokuryutenX As Double, dblTyokuryutenY As Double, dblDirection_Sign As Double
            ' Index 1 reverses the label direction. An unselected combo (−1) or index 0 keeps it
            ' forward.
            Select Case ComboBox11.SelectedIndex
                Case -1, 0
                    dblDirection_Sign = 1
                Case 1
                    dblDirection_Sign = -1
            End Select
            ' The value from Moji_Wide for the text and the type's hcw and hcd entries is scaled,
            ' halved and projected on the angle. For example, a width of 40 at magnification 1 and
            ' 0 degrees gives (20, 0).
            dblTyokuryutenX = dblMagnification * StringLenth.Moji_Wide(TextBox6.Text, strHcw(Val(strDefMojiType)), Val(strHcd(strDefMojiType))) * Math.Cos(dblS_mojiten_Angle * dblPai / 180) / 2 * dblDirection_Sign
            dblTyokuryutenY = dblMagnification * StringLenth.Moji_Wide(TextBox6.Text, strHcw(Val(strDefMojiType)), Val(strHcd(strDefMojiType))) * Math.Sin(dblS_mojiten_Angle * dblPai / 180) / 2 * dblDirection_Sign
            ' The "ch" line takes the anchor point, the direction vector and then the text after a
            ' double quote.
            strWriteBuff.Append("ch " & dblMojitenX & " " & dblMojitenY & " " & dblTyokuryutenX & " " & dblTyokuryutenY & " " & """" & TextBox6.Text & vbCrLf) '文字 
        End If
        intFileIndex = FreeFile()
        FileOpen(intFileIndex, strFoldName & "temp.txt", OpenMode.Output, OpenAccess.Default, OpenShare.LockWrite)
        Print(intFileIndex, strWriteBuff.ToString)
        FileClose(intFileIndex)
        ' Settings are saved only after temp.txt is written, and the form then closes.
        Save_Setting()
        Me.Close()
    End Sub
    'jwcファイルは更新しない方がいいと思う。。省略系はあり
    Private Function Data_Check() As Boolean
        strErrorStr(0) = "選択されていません。"
        strErrorStr(1) = "不正な値です。"
        strErrorStr(2) = "枠見込みが小さすぎます。"
        strErrorStr(3) = "±0 ≦ 角度 ≦ ±180 の範囲です。"
        strErrorStr(4) = "ボックス見込み寸法が小さすぎます。"
        Dim Flag As Boolean
        If Val(TextBox1.Text) < 0 Then
            intErrorNo = 1
            TextBox1.Focus()
        ElseIf Val(TextBox2.Text) < 0 Then
            intErrorNo = 1
            TextBox2.Focus()
        ElseIf Val(TextBox3.Text) < 0 Then
            intErrorNo = 1
            TextBox3.Focus()
        ElseIf Val(TextBox4.Text) < 100 Then
            intErrorNo = 4
            TextBox4.Focus()
        ElseIf Val(TextBox5.Text) < 15 Then
            intErrorNo = 2
            TextBox5.Focus()
        ElseIf Val(TextBox7.Text) < 0 Then
            intErrorNo = 1
            TextBox7.Focus()
        ElseIf Val(TextBox8.Text) < 0 Then
            intErrorNo = 1
            TextBox8.Focus()
        ElseIf ComboBox3.SelectedIndex = -1 Then
            intErrorNo = 1
            ComboBox3.Focus()
        ElseIf ComboBox10.SelectedIndex = -1 Then
            intErrorNo = 1
            ComboBox10.Focus()
        ElseIf ComboBox4.SelectedIndex = -1 Then
            intErrorNo = 1
            ComboBox4.Focus()
        ElseIf Val(ComboBox11.Text) > 180 Or Val(ComboBox11.Text) < -180 Then
            intErrorNo = 3
            ComboBox11.Focus()
        Else
            Flag = True
        End If
        Return Flag
    End Function
End Class
