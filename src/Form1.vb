''' <summary>
''' Draws a random visiting order for the boss set chosen in ComboBox1 and turns it into
''' password-style strings that are shown in TextBox1 and copied to the clipboard. When the
''' drop-down closes, bossALL fills the shared ボス名 array, the picture file name in path and the
''' L_pos label coordinates, and L_write moves Label1..Label8 onto the picture. Button1 then deals
''' the numbers 1..8 (or 1..6) without repeats onto the labels, reorders ボス名 by them and builds
''' three strings: CL1 with "&gt;" between names, Cl2 without, and CL3 with extra markers. Button2
''' recopies CL3 and Button3 alternates Cl2 and CL1 using flg1, so both need a Button1 draw first.
''' </summary>
Public Class Form1

    Dim CurDir As String 'カレントフォルダ名（実行している場所）
    Dim picfolder As String = "\pic\" 'ピクチャーフォルダ名
    Dim path As String ' 一枚絵ファイル名
    Dim fpath As String '絶対ファイルパス名

    ''' <summary>
    ''' Pool for the eight-slot draw: holds 1..8 between clicks, emptied by one draw and refilled at
    ''' its end.
    ''' </summary>
    Dim 抽選num1 As New ArrayList '（1～6とコキ(7,8))
    ''' <summary>
    ''' Pool for the six-slot draw: holds 1..6 between clicks, emptied and refilled the same way.
    ''' </summary>
    Dim 抽選num2 As New ArrayList '通常　１～6のまわり
    ''' <summary>
    ''' Names for the current selection, indexed by label: ボス名(k) belongs to Label(k+1); six-boss
    ''' sets leave entries 6 and 7 empty or unused.
    ''' </summary>
    Dim ボス名(7) As String
    ''' <summary>
    ''' Label coordinates as x,y pairs, Label1 at 0 and 1 through Label8 at 14 and 15; L_read1
    ''' writes only the first twelve, so 12..15 keep older values.
    ''' </summary>
    Dim L_pos(15) As Short

    ''' <summary>
    ''' Last drawn order joined with "&gt;" separators; the helper-marker searches run on this form.
    ''' </summary>
    Dim CL1 As String
    ''' <summary>
    ''' Same order joined with nothing between the names.
    ''' </summary>
    Dim Cl2 As String
    ''' <summary>
    ''' CL1 with extra markers inserted for the selected set; left empty for index 9.
    ''' </summary>
    Dim CL3 As String
    ''' <summary>
    ''' Chooses which form the next Button3 press copies: True copies CL1, False copies Cl2; set by
    ''' Button1 and flipped by each Button3 press.
    ''' </summary>
    Dim flg1 As Boolean = False 'boss1のみ　矢印消しボタン用

    Dim Ver As String = "1.04" '2023-6-28

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every picture and sound path is built from this working folder, so files are looked for
        ' under \pic and \sound beside it.
        CurDir = System.IO.Directory.GetCurrentDirectory '現在のフォルダを取得

        'サウンド用dir作成
        If System.IO.Directory.Exists(CurDir & "\sound") = False Then
            System.IO.Directory.CreateDirectory(CurDir & "\sound")
        End If

        'ピクチャー用フォルダが存在しないときは作成
        If System.IO.Directory.Exists(CurDir & "\pic") = False Then
            System.IO.Directory.CreateDirectory(CurDir & "\pic")
        End If

        '# 抽選ボタンの画像
        fpath = CurDir & picfolder & "chusen1.png"    'ファイルフルパス
        ' Missing images are skipped silently; the button and picture then keep their designer
        ' contents.
        If System.IO.File.Exists(fpath) Then
            Button1.Image = Image.FromFile(fpath)
        End If

        '############## PicageBox1にMM002.png
        path = "MM002.png" 'PNGファイル
        fpath = CurDir & picfolder & path    'ファイルフルパス
        If System.IO.File.Exists(fpath) Then
            PictureBox1.Image = Image.FromFile(fpath)  '← 画像を読み込む
        End If

        'フォームの位置，大きさを決定
        Me.SetBounds(100, 100, Me.Width, Me.Height, BoundsSpecified.All)

        '数字表示用
        Label1.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label2.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label3.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label4.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label5.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label6.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label7.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)
        Label8.Font = New Font("HG創英角ｺﾞｼｯｸUB", 20, FontStyle.Bold Or FontStyle.Italic)

        Label1.ForeColor = Color.Fuchsia
        Label2.ForeColor = Color.Fuchsia
        Label3.ForeColor = Color.Fuchsia
        Label4.ForeColor = Color.Fuchsia
        Label5.ForeColor = Color.Fuchsia
        Label6.ForeColor = Color.Fuchsia
        Label7.ForeColor = Color.Fuchsia
        Label8.ForeColor = Color.Fuchsia

        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False

        'TextBox1　AC　パスワード表示
        TextBox1.Font = New Font("MS UI Gothic", 12, FontStyle.Bold)
        TextBox1.ForeColor = Color.Red

        '抽選テーブルをつくる
        For i As Byte = 1 To 8             '残り回数
            抽選num1.Add(i)
        Next

        For i As Byte = 1 To 6          '残り回数
            抽選num2.Add(i)
        Next

        ' Loads the second set's names and label positions so the starting data matches ComboBox1
        ' item 1, selected just below.
        boss2()

        'コンボボックス有効化，初期設定
        ComboBox1.Text = ComboBox1.GetItemText(ComboBox1.Items(1))
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList

        '一応二つ０
        CL1 = ""
        Cl2 = ""
        CL3 = ""
    End Sub

    ''' <summary>
    ''' Runs one draw for the selected set, fills the labels, builds CL1, Cl2 and CL3, shows and
    ''' copies one of them, and sets flg1 and Button3's caption for the next toggle.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As Byte
        Dim i As Byte

        Dim ボス順(7) As String
        Dim game_flg As Byte

        ' Index 0 and 9 take the six-slot branch below; every other index takes the eight-slot
        ' branch.
        game_flg = ComboBox1.SelectedIndex

        '乱数発生　開始
        Dim s As String = System.DateTime.Now.Second & System.DateTime.Now.Millisecond
        ' The seed is the second and millisecond digits joined as text, e.g. 12 s and 345 ms give
        ' "12345", which is then converted to the integer seed.
        Dim r As New System.Random(s)

        'コンボボックス選択により　抽選　分岐
        If game_flg <> 0 And game_flg <> 9 Then
            '############################################　boss2  2,3,4,5,6,7,8　　基本　これが前提
            x = r.Next(0, 8)
            ' Each pick removes its element, so the upper bound drops by one per label (8, 7, 6 …
            ' 2) and no number repeats.
            Label1.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            x = r.Next(0, 7)
            Label2.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            x = r.Next(0, 6)
            Label3.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            x = r.Next(0, 5)
            Label4.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            x = r.Next(0, 4)
            Label5.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            x = r.Next(0, 3)
            Label6.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            x = r.Next(0, 2)
            Label7.Text = 抽選num1(x)
            抽選num1.RemoveAt(x)

            ' Only one element remains, so no random pick is needed; the list is now empty and
            ' must be refilled to 1..8 before the next click, or r.Next would index an empty list.
            Label8.Text = 抽選num1(0)
            抽選num1.RemoveAt(0)

            '抽選データをもどす
            For i = 1 To 8             '残り回数
                抽選num1.Add(i)
            Next

            Label1.Visible = True
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True

            'bの配列番号取得
            x = Label1.Text
            ボス順(x - 1) = ボス名(0)
            ' A label's number is the place in the order of that label's name: if Label1 shows 3,
            ' ボス名(0) lands in ボス順(2) and is visited third.
            x = Label2.Text
            ボス順(x - 1) = ボス名(1)
            x = Label3.Text
            ボス順(x - 1) = ボス名(2)
            x = Label4.Text
            ボス順(x - 1) = ボス名(3)
            x = Label5.Text
            ボス順(x - 1) = ボス名(4)
            x = Label6.Text
            ボス順(x - 1) = ボス名(5)
            x = Label7.Text
            ボス順(x - 1) = ボス名(6)
            x = Label8.Text
            ボス順(x - 1) = ボス名(7)

            '矢印付き
            s = ボス順(0)
            ' Builds the arrowed string, e.g. B, A and Q in order give "B>A>Q…".
            For i = 1 To 7
                s = s & ">" & ボス順(i)
            Next
            CL1 = s

            '矢印なし
            s = ボス順(0)
            ' Same order with no separator, e.g. "BAQ…".
            For i = 1 To 7
                s = s & ボス順(i)
            Next
            Cl2 = s

            ' Index 1 shows and copies the plain string first; the other indexes in this branch
            ' show the arrowed one.
            If game_flg = 1 Then   ' 2nd 2ボス始動用は矢印なし
                TextBox1.Text = Cl2
                Clipboard.SetDataObject(Cl2, True)    'クリップボードにのこる書き込み
            Else
                TextBox1.Text = CL1
                Clipboard.SetDataObject(CL1, True)    'クリップボードにのこる書き込み
            End If

            '############################################　boss3,4,5,6,7　boss1/7/8は　２が始動６ボスと同じパスワード
        Else
            ' Six-slot draw for index 0 and 9, with the same pick-and-remove scheme on the 1..6
            ' pool.
            x = r.Next(0, 6)
            Label1.Text = 抽選num2(x)
            抽選num2.RemoveAt(x)

            x = r.Next(0, 5)
            Label2.Text = 抽選num2(x)
            抽選num2.RemoveAt(x)

            x = r.Next(0, 4)
            Label3.Text = 抽選num2(x)
            抽選num2.RemoveAt(x)

            x = r.Next(0, 3)
            Label4.Text = 抽選num2(x)
            抽選num2.RemoveAt(x)

            x = r.Next(0, 2)
            Label5.Text = 抽選num2(x)
            抽選num2.RemoveAt(x)

            ' The last element is taken directly and the pool refilled to 1..6 just below.
            Label6.Text = 抽選num2(0)
            抽選num2.RemoveAt(0)

            '抽選データをもどす 
            For i = 1 To 6             '残り回数
                抽選num2.Add(i)
            Next

            Label1.Visible = True  'それぞれ表示
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            ' Labels 7 and 8 have no number in this branch and are hidden.
            Label7.Visible = False
            Label8.Visible = False

            'bの配列番号取得
            x = Label1.Text
            ボス順(x - 1) = ボス名(0)
            x = Label2.Text
            ボス順(x - 1) = ボス名(1)
            x = Label3.Text
            ボス順(x - 1) = ボス名(2)
            x = Label4.Text
            ボス順(x - 1) = ボス名(3)
            x = Label5.Text
            ボス順(x - 1) = ボス名(4)
            x = Label6.Text
            ボス順(x - 1) = ボス名(5)

            '矢印付き
            s = ボス順(0)
            ' Only ボス順(0..5) were filled here, so the joins stop at index 5.
            For i = 1 To 5
                s = s & ">" & ボス順(i)
            Next
            CL1 = s
            '矢印なし
            s = ボス順(0)
            For i = 1 To 5
                s = s & ボス順(i)
            Next
            Cl2 = s

            ' Index 0 shows the plain string first; index 9 shows the arrowed one.
            If game_flg = 0 Then   ' 2nd 2ボス始動用は矢印なし
                TextBox1.Text = Cl2
                Clipboard.SetDataObject(Cl2, True)    'クリップボードにのこる書き込み
            Else
                TextBox1.Text = CL1
                Clipboard.SetDataObject(CL1, True)    'クリップボードにのこる書き込み
            End If
        End If

        '各プレイむけ　パスワード加工（job　cm）というか　補助キーが必要な一部ステージ処理
        s = ""
        ' Inserts extra marker text into CL1 after certain names; searching the arrowed form means
        ' a two-letter pattern cannot match across two adjacent names, since ">" separates them.
        If game_flg = 0 Then
            '１ボス
            x = InStr(CL1, "E")
            ' InStr is 1-based while Insert is 0-based, so inserting at the InStr result places
            ' the text right after the matched letter; "E" at position 5 gives "C>G>E(M)…". A miss
            ' returns 0 and the marker would be prepended.
            s = CL1.Insert(x, "(M)")

        ElseIf game_flg = 1 Then
            '2ボス
            x = InStr(CL1, "A")
            s = CL1.Insert(x, "(2)")  ' ラッシュ
            ' Each later search runs on s, which already holds the earlier markers, so positions
            ' account for the text inserted before them.
            x = InStr(s, "H")
            s = s.Insert(x, "(1)") '20181120 (毅)>(1)に変更
            x = InStr(s, "F")
            s = s.Insert(x, "(3)")  '20181120 ビートの名称がジェミニ固有名詞から(3)に変更されていたことをさらに変更

        ElseIf game_flg = 2 Then
            '3ボス
            x = InStr(CL1, "NE")
            ' For a two-letter name, x+1 puts the marker after both letters: "NE" found at 7
            ' inserts at 8.
            s = CL1.Insert(x + 1, "(RJ)")
            x = InStr(s, "SH") '20181120 SPが先にヒットするから対応
            s = s.Insert(x + 1, "(RM)")

        ElseIf game_flg = 3 Then
            '4ボス
            x = InStr(CL1, "DI")
            ' Four markers go in one after another, each after its own two-letter name.
            s = CL1.Insert(x + 1, "(ワ)")
            x = InStr(s, "PH")
            s = s.Insert(x + 1, "(バ)")
            x = InStr(s, "TO")
            s = s.Insert(x + 1, "(RM)")
            x = InStr(s, "DR")
            s = s.Insert(x + 1, "(RJ)")

        ElseIf game_flg = 4 Then
            '5ボス
            x = InStr(CL1, "STA")
            ' "STA" is three letters, so x+2 is used to land after the whole name.
            s = CL1.Insert(x + 2, "(矢)")
            x = InStr(s, "GY")
            s = s.Insert(x + 1, "(RJ)")

        ElseIf game_flg = 5 Then
            '6ボス
            x = InStr(CL1, "FL")
            s = CL1.Insert(x + 1, "(PW)")
            x = InStr(s, "PL")
            s = s.Insert(x + 1, "(JT)")

        ElseIf game_flg = 6 Then
            '7 矢印第一　固定
            'JUが先に判定されない処理
            x = InStr(CL1, "CL")
            ' Keeps the position of "CL" so the marker after "JU" is added only when CL comes
            ' before JU in the order; otherwise CL3 is CL1 unchanged.
            s = CStr(x)
            x = InStr(CL1, "JU")
            If s < x Then
                s = CL1.Insert(x + 1, "(RJ)")
            Else
                s = CL1
            End If

        ElseIf game_flg = 7 Then
            '8
            'ロックマンドリル（RJ)
            s = CL1.Insert(14, "(RJ)")

        ElseIf game_flg = 8 Then
            '9
            'ジャベリン(RJ)
            s = CL1.Insert(11, "(RJ)")

        ElseIf game_flg = 9 Then
            '10
            s = ""
        End If
        ' Index 7 and 8 use fixed offsets because all their names are two letters, so name k
        ' starts at 3k in CL1: offset 14 is right after the fifth name and offset 11 right after
        ' the fourth.
        CL3 = s

        WAVplay()

        ' Index 0 and 1 first showed Cl2, so the next Button3 press should copy CL1; the rest
        ' first showed CL1 and toggle to Cl2.
        If game_flg <= 1 Then   ' 1or2  boss1or2は　０or1
            '矢印あり
            Button3.Text = "矢印ありコピー"
            flg1 = True
        Else
            '矢印なし
            Button3.Text = "矢印なしコピー"
            flg1 = False
        End If

        s = "クリップボードにコピーしました"
        ' Index 6 appends the same fixed string that bossALL shows for that selection.
        If game_flg = 6 Then
            s = s & vbLf & "8735-2517-5482-8362"
        End If

        Label9.Text = s

    End Sub

    '################################################  ボス配列および　パスワード位置　作成
    '  1st
    Sub boss1()
        ' Six names with entries 6 and 7 cleared; L_read1 sets only six label positions, so Label7
        ' and Label8 are hidden below.
        path = "MM001.png"
        'ボスその１
        ボス名(0) = "C"   '1
        ボス名(1) = "G"   '2
        ボス名(2) = "E"   '3
        ボス名(3) = "I"   '4
        ボス名(4) = "F"   '5
        ボス名(5) = "B"   '6
        ボス名(6) = ""    '6
        ボス名(7) = ""    '6

        ' もじパス
        L_read1()
        L_write()

        Label7.Visible = False
        Label8.Visible = False

    End Sub

    '  2nd
    Sub boss2()
        ' Eight single-letter names; also called from Form1_Load to set up the default selection.
        path = "MM002.png" '########### combobox1.index =1 の時に実行
        'ボスその2
        ボス名(0) = "B"
        ボス名(1) = "A"
        ボス名(2) = "Q"
        ボス名(3) = "H"
        ボス名(4) = "W"
        ボス名(5) = "M"
        ボス名(6) = "F"
        ボス名(7) = "C"

        ' もじパス
        L_read2()
        L_write()

    End Sub

    '################################################################################################################
    '                                       目次　（コンボボックス変更時に　ステージ配列選択）
    '　　　Subで各種ファイル名確定、ファイル名確定、ボス名前初期化、文字位置設定

    Private Sub ComboBox1_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDownClosed

        '文字列
        Label1.Text = ""
        ' Clears the previous draw so nothing left over is shown for the newly chosen set.
        Label2.Text = ""
        Label3.Text = ""
        Label4.Text = ""
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        TextBox1.Text = ""

        '現在のフォルダを取得
        CurDir = System.IO.Directory.GetCurrentDirectory

        ' Sets path, ボス名 and the label positions for the new selection before the picture is
        ' reloaded.
        bossALL()

        '############## PicageBox1に画像
        fpath = CurDir & picfolder & path    'ファイルフルパス
        If System.IO.File.Exists(fpath) Then
            ' Image.FromFile keeps its file open until the image is disposed, so the replaced
            ' picture is released once the new one is shown.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(fpath)  '← 画像を読み込む
            If oldImage IsNot Nothing Then oldImage.Dispose() '前の画像を解放
        End If

    End Sub

    ''' <summary>
    ''' Maps each ComboBox1 index to its picture name, name table and position set; an index outside
    ''' 0..9 changes nothing and keeps the previous data.
    ''' </summary>
    Sub bossALL()
        'ゲーム選択にあわせて画像ロード
        'ステージ数＝n
        'ステージ先頭インデックス　0
        If ComboBox1.SelectedIndex = 0 Then
            boss1()     '外ロード 1

        ElseIf ComboBox1.SelectedIndex = 1 Then
            boss2()      '外ロード 2

        ElseIf ComboBox1.SelectedIndex = 2 Then
            '##################################    boss3　3ボス "MM003.png"  8
            path = "MM003.png"
            ボス名(0) = "SP"
            ボス名(1) = "SN"
            ボス名(2) = "NE"
            ボス名(3) = "HA"
            ボス名(4) = "TO"
            ボス名(5) = "GE"
            ボス名(6) = "MA"
            ボス名(7) = "SH"

            ' もじパス
            L_read3456()
            L_write()

        ElseIf ComboBox1.SelectedIndex = 3 Then
            ' ＝＝＝　4ボス　"MM004.png"  8
            path = "MM004.png"
            ボス名(0) = "RI"
            ボス名(1) = "DI"
            ボス名(2) = "SK"
            ボス名(3) = "PH"
            ボス名(4) = "BR"
            ボス名(5) = "TO"
            ボス名(6) = "DR"
            ボス名(7) = "DU"

            ' もじパス
            L_read3456()
            L_write()

        ElseIf ComboBox1.SelectedIndex = 4 Then
            ' ＝＝＝　5ボス　"MM005.png"　8
            path = "MM005.png"
            ボス名(0) = "STO"
            ボス名(1) = "GR"
            ボス名(2) = "CR"
            ボス名(3) = "CH"
            ボス名(4) = "NA"
            ボス名(5) = "WA"
            ボス名(6) = "STA"
            ボス名(7) = "GY"

            ' もじパス
            L_read3456()
            L_write()

        ElseIf ComboBox1.SelectedIndex = 5 Then
            ' ＝＝＝　6ボス　"MM006.png"　8
            path = "MM006.png"
            ボス名(0) = "BL"
            ボス名(1) = "WI"
            ボス名(2) = "FL"
            ボス名(3) = "PL"
            ボス名(4) = "TO"
            ボス名(5) = "YA"
            ボス名(6) = "KN"
            ボス名(7) = "CE"

            ' もじパス
            L_read3456()
            L_write()

        ElseIf ComboBox1.SelectedIndex = 6 Then
            ' ＝＝＝　7ボス　"MM007.png"　8
            path = "MM007.png"
            ボス名(0) = "SP"
            ボス名(1) = "FR"
            ボス名(2) = "SL"
            ボス名(3) = "CL"
            ボス名(4) = "JU"
            ボス名(5) = "TU"
            ボス名(6) = "BU"
            ボス名(7) = "SH"

            ' もじパス
            L_read7()
            L_write()

            ' Shown as soon as index 6 is chosen; Button1 shows the same text again after a draw.
            Label9.Text = "8ボス状態開始パスワード" & vbLf & "8735-2517-5482-8362"


        ElseIf ComboBox1.SelectedIndex = 7 Then
            '＝＝＝　9ボス　8
            path = "MM009.png"
            ボス名(0) = "CO"
            ボス名(1) = "JE"
            ボス名(2) = "HO"
            ボス名(3) = "TO"
            ボス名(4) = "PL"
            ボス名(5) = "GA"
            ボス名(6) = "MA"
            ボス名(7) = "SP"

            ' もじパス
            L_read9()
            L_write()

        ElseIf ComboBox1.SelectedIndex = 8 Then
            '＝＝＝　10ボス　"MM010.png"　8
            path = "MM010.png"
            ボス名(0) = "BL"
            ボス名(1) = "SO"
            ボス名(2) = "SH"
            ボス名(3) = "CH"
            ボス名(4) = "CO"
            ボス名(5) = "NI"
            ボス名(6) = "ST"
            ボス名(7) = "PU"

            ' もじパス
            L_read3456()
            L_write()

        ElseIf ComboBox1.SelectedIndex = 9 Then
            ' ＝＝＝　タイトル　"title.png"　6
            path = "title.png"
            ボス名(0) = "1"
            ボス名(1) = "2"
            ボス名(2) = "3"
            ボス名(3) = "4"
            ボス名(4) = "5"
            ボス名(5) = "6"
            ボス名(6) = ""
            ボス名(7) = ""

            ' もじパス
            L_read1()
            L_write()

            ' Title layout uses only six positions, so the last two labels are hidden as in boss1.
            Label7.Visible = False
            Label8.Visible = False
        End If
    End Sub

    '********************************　文字表示位置のsubs　ステージ数表示マークの位置
    ' Lposを　Labelの位置に書き換える
    Sub L_write()
        ' Applies the pairs from L_pos to the labels; must follow one of the L_read subs to pick
        ' up the new layout.
        Label1.Location = New Point(L_pos(0), L_pos(1))
        Label2.Location = New Point(L_pos(2), L_pos(3))
        Label3.Location = New Point(L_pos(4), L_pos(5))
        Label4.Location = New Point(L_pos(6), L_pos(7))
        Label5.Location = New Point(L_pos(8), L_pos(9))
        Label6.Location = New Point(L_pos(10), L_pos(11))
        Label7.Location = New Point(L_pos(12), L_pos(13))
        Label8.Location = New Point(L_pos(14), L_pos(15))
    End Sub

    ''' <summary>
    ''' Positions for the six-label layout; entries 12..15 are not written.
    ''' </summary>
    Sub L_read1()
        ' １ボス
        L_pos(0) = 160 : L_pos(1) = 82
        L_pos(2) = 260 : L_pos(3) = 82
        L_pos(4) = 111 : L_pos(5) = 180
        L_pos(6) = 300 : L_pos(7) = 180
        L_pos(8) = 160 : L_pos(9) = 271
        L_pos(10) = 260 : L_pos(11) = 271
    End Sub

    ''' <summary>
    ''' Eight positions in a 3-2-3 grid around the picture.
    ''' </summary>
    Sub L_read2()
        '２ボス
        L_pos(0) = 113 : L_pos(1) = 78
        L_pos(2) = 214 : L_pos(3) = 78
        L_pos(4) = 307 : L_pos(5) = 78
        L_pos(6) = 113 : L_pos(7) = 175
        L_pos(8) = 307 : L_pos(9) = 175
        L_pos(10) = 113 : L_pos(11) = 271
        L_pos(12) = 214 : L_pos(13) = 271
        L_pos(14) = 307 : L_pos(15) = 271
    End Sub

    ''' <summary>
    ''' Shared by indexes 2, 3, 4, 5 and 8.
    ''' </summary>
    Sub L_read3456()
        '3456ボス
        L_pos(0) = 93 : L_pos(1) = 78
        L_pos(2) = 214 : L_pos(3) = 78
        L_pos(4) = 337 : L_pos(5) = 78
        L_pos(6) = 93 : L_pos(7) = 175
        L_pos(8) = 337 : L_pos(9) = 175
        L_pos(10) = 93 : L_pos(11) = 271
        L_pos(12) = 214 : L_pos(13) = 271
        L_pos(14) = 337 : L_pos(15) = 271
    End Sub

    Sub L_read7()
        '7ボス
        L_pos(0) = 112 : L_pos(1) = 78
        L_pos(2) = 214 : L_pos(3) = 78
        L_pos(4) = 322 : L_pos(5) = 78
        L_pos(6) = 112 : L_pos(7) = 186
        L_pos(8) = 322 : L_pos(9) = 186
        L_pos(10) = 112 : L_pos(11) = 294
        L_pos(12) = 214 : L_pos(13) = 294
        L_pos(14) = 322 : L_pos(15) = 294
    End Sub

    Sub L_read9()
        '9ボス
        L_pos(0) = 93 : L_pos(1) = 73
        L_pos(2) = 214 : L_pos(3) = 73
        L_pos(4) = 337 : L_pos(5) = 73
        L_pos(6) = 93 : L_pos(7) = 172
        L_pos(8) = 337 : L_pos(9) = 172
        L_pos(10) = 93 : L_pos(11) = 271
        L_pos(12) = 214 : L_pos(13) = 271
        L_pos(14) = 337 : L_pos(15) = 271
    End Sub

    '###############################################################################################################

    Sub WAVplay()
        '指定ファイルをバックグラウンド再生する
        If System.IO.File.Exists(CurDir & "\sound\decition.wav") Then
            ' Background mode returns at once, so the copy message shows while the sound plays.
            My.Computer.Audio.Play(CurDir & "\sound\decition.wav", AudioPlayMode.Background)
        End If
    End Sub

    ''' <summary>
    ''' Cursor offset inside the control when the left button went down.
    ''' </summary>
    Private mousePoint As Point 'フォーム移動用

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove, MyBase.MouseMove
        If (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' Shifting the form by the cursor's movement since MouseDown keeps the grabbed point
            ' under the cursor while dragging.
            Me.Left += e.X - mousePoint.X
            Me.Top += e.Y - mousePoint.Y
        End If
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown, MyBase.MouseDown
        ' Records the grab point for the drag in Form1_MouseMove; both handlers serve the form and
        ' PictureBox1.
        mousePoint = New Point(e.X, e.Y)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Index 9 builds no CL3, so there is nothing to copy.
        If ComboBox1.SelectedIndex = 9 Then
            Exit Sub
        End If

        ' Copies CL3 from the last draw; before any draw it is the empty string set in Form1_Load.
        Clipboard.SetDataObject(CL3, True)    'クリップボードにのこる書き込み
        TextBox1.Text = CL3
        Label9.Text = "補助アイテム付で" & vbCrLf & "クリップボードにコピーしました"
        WAVplay()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If ComboBox1.SelectedIndex = 9 Then
            Exit Sub
        End If

        'boss1だけは　最初が矢印ありでコピーされます。2回押すとカットされます。ふだんは押すたび交互に変わります
        If flg1 = False Then  'パスワード開始時
            ' Copies the plain form, then sets flg1 so the next press copies the arrowed form.
            Clipboard.SetDataObject(Cl2, True)    'クリップボードにのこる書き込み
            TextBox1.Text = Cl2
            Label9.Text = "矢印をカットして" & vbCrLf & "クリップボードにコピーしました"
            Button3.Text = "矢印ありコピー" '2回目参照
            flg1 = True
        Else
            ' Copies the arrowed form, then clears flg1 so the next press copies the plain form.
            Clipboard.SetDataObject(CL1, True)    'クリップボードにのこる書き込み
            TextBox1.Text = CL1
            Label9.Text = "矢印ありで" & vbCrLf & "クリップボードにコピーしました"
            Button3.Text = "矢印なしコピー"
            flg1 = False
        End If
        WAVplay()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim s As String

        s = vbLf & "ロックマンルート抽選ツール" & vbLf & vbLf & "  Ver. " & Ver & "    by ixsabex"
        ' Selecting index 5 replaces the version text with a fixed message.
        If ComboBox1.SelectedIndex = 5 Then
            s = "      ６は神ゲー       "
        End If
        MsgBox(s, MsgBoxStyle.Information, "ロックマン抽選ツール")
    End Sub
End Class
