' Drives Form1 as a user does: the form shown, its buttons clicked, the combo's and the mouse's
' events raised; each check reads the labels, TextBox1, Label9, the captions and the clipboard.
<TestFixture>
Public Class Form1Tests

    ' The boss names of each game in label order, as bossALL sets them.
    Shared ReadOnly Names()() As String = {Split("C G E I F B"), Split("B A Q H W M F C"), Split("SP SN NE HA TO GE MA SH"),
        Split("RI DI SK PH BR TO DR DU"), Split("STO GR CR CH NA WA STA GY"), Split("BL WI FL PL TO YA KN CE"),
        Split("SP FR SL CL JU TU BU SH"), Split("CO JE HO TO PL GA MA SP"), Split("BL SO SH CH CO NI ST PU"), Split("1 2 3 4 5 6")}

    Dim f As Form1
    ''' <summary>
    ''' Each test gets a "run" folder under its own random temporary folder, and Finish deletes that
    ''' random parent along with everything the form wrote there.
    ''' </summary>
    Dim dir As String

    <SetUp> Sub Start()
        ' The code's "\pic" and "\sound" folders land beside the working directory, so it gets a folder of its own.
        dir = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName(), "run")
        ' The folder has to exist before it can become the working directory, and the form is
        ' built only after that, so anything it creates relative to the working directory lands
        ' inside.
        IO.Directory.CreateDirectory(dir)
        IO.Directory.SetCurrentDirectory(dir)
        f = New Form1
        f.Show()
    End Sub

    <TearDown> Sub Finish()
        f.Dispose()
        ' Finish moves out of the folder first, because Windows will not delete a directory that
        ' is the process's current directory.
        IO.Directory.SetCurrentDirectory(IO.Path.GetTempPath())
        IO.Directory.Delete(IO.Path.GetDirectoryName(dir), True)
    End Sub

    Function C(name As String) As Control
        ' This finds top-level controls by Name only; the collection returns Nothing for an
        ' unknown name, and the cast that follows then fails.
        Return f.Controls(name)
    End Function

    Sub Click(name As String)
        CType(C(name), Button).PerformClick()
    End Sub

    ' Raises an event through the control's protected On... method, as Windows Forms does.
    Sub Raise(target As Control, method As String, e As EventArgs)
        ' GetMethod with NonPublic and Instance also finds protected methods inherited from
        ' Control, such as OnMouseDown, and Invoke passes e as the single argument.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Sub Choose(index As Integer)
        CType(C("ComboBox1"), ComboBox).SelectedIndex = index
        ' Setting SelectedIndex is followed by DropDownClosed, the event a user's pick from the
        ' open list ends with, so the form sees the new index by the time that event fires.
        Raise(C("ComboBox1"), "OnDropDownClosed", EventArgs.Empty)
    End Sub

    ' Draws on a game; returns the stages in route order, read from the labels' numbers.
    Function Draw(index As Integer) As String()
        Choose(index)
        Click("Button1")
        ' The route is sized to the game's name count, for example 6 for index 0 or 9 and 8 for
        ' index 1.
        Dim route(Names(index).Length - 1) As String
        For i = 0 To route.Length - 1
            ' Label i holds the stage number of the i-th name, so if Label1 reads "3",
            ' Names(index)(0) goes to route(2); a label that is not a number makes CInt throw.
            route(CInt(C("Label" & (i + 1)).Text) - 1) = Names(index)(i)
        Next
        Return route
    End Function

    Sub AssertCopied(expected As String)
        Assert.AreEqual(expected, C("TextBox1").Text)
        ' Clipboard calls need an STA thread, or they throw a ThreadStateException.
        Assert.AreEqual(expected, Clipboard.GetText())
    End Sub

    <Test> Sub StartShowsGame2Layout()
        ' The array holds x,y pairs, so Label i sits at pos(2i-2), pos(2i-1); for example, Label4
        ' is expected at (113,175).
        Dim pos = {113, 78, 214, 78, 307, 78, 113, 175, 307, 175, 113, 271, 214, 271, 307, 271}
        Assert.AreEqual(1, CType(C("ComboBox1"), ComboBox).SelectedIndex)
        For i = 1 To 8
            Assert.IsFalse(C("Label" & i).Visible)
            Assert.AreEqual(New Point(pos(2 * i - 2), pos(2 * i - 1)), C("Label" & i).Location)
        Next
        Assert.IsTrue(IO.Directory.Exists(dir & "\pic") And IO.Directory.Exists(dir & "\sound"))
    End Sub

    Sub CheckDraw(index As Integer)
        Dim route = Draw(index)
        Dim numbers = Enumerable.Range(1, route.Length).Select(Function(i) CInt(C("Label" & i).Text))
        ' The label numbers must be 1 to n, each exactly once, in any order.
        CollectionAssert.AreEquivalent(Enumerable.Range(1, route.Length), numbers)
        For i = 1 To 8
            Assert.AreEqual(i <= route.Length, C("Label" & i).Visible)
        Next
        ' Indexes 0 and 1 are expected to copy without separators, and all the other games with
        ' ">".
        AssertCopied(Join(route, If(index <= 1, "", ">")))
        Assert.AreEqual(If(index <= 1, "矢印ありコピー", "矢印なしコピー"), C("Button3").Text)
        Assert.AreEqual("クリップボードにコピーしました" & If(index = 6, vbLf & "8735-2517-5482-8362", ""), C("Label9").Text)
    End Sub

    <Test> Sub DrawEightStageGames()
        For index = 1 To 8
            CheckDraw(index)
        Next
    End Sub

    <Test> Sub DrawSixStageEntries()
        CheckDraw(0)
        CheckDraw(9)
    End Sub

    <Test> Sub ChooseGameClearsAndLoadsLayoutPictureAndPassword()
        Draw(2)
        ' A 4-by-4 PNG is saved under pic before choosing index 6, and the test then expects
        ' PictureBox1 to show an image.
        Using b As New Bitmap(4, 4)
            b.Save(IO.Directory.GetCurrentDirectory() & "\pic\" & "MM007.png", Imaging.ImageFormat.Png)
        End Using
        Choose(6)
        For i = 1 To 8
            Assert.IsEmpty(C("Label" & i).Text)
        Next
        Assert.IsEmpty(C("TextBox1").Text)
        Assert.AreEqual(New Point(322, 294), C("Label8").Location)
        Assert.IsNotNull(CType(C("PictureBox1"), PictureBox).Image)
        Assert.AreEqual("8ボス状態開始パスワード" & vbLf & "8735-2517-5482-8362", C("Label9").Text)
        For Each index In {0, 9}
            ' Each six-stage entry is chosen straight after an eight-stage draw, so the checks see
            ' it reset that state.
            Draw(2)
            Choose(index)
            Assert.IsEmpty(C("Label9").Text)
            Assert.AreEqual(New Point(111, 180), C("Label3").Location)
            ' Or does not short-circuit; the assertion passes only when both labels are hidden.
            Assert.IsFalse(C("Label7").Visible Or C("Label8").Visible)
        Next
    End Sub

    ' Each game's helper marks, as boss and mark pairs; games 7 and 8 mark their fifth and fourth stage.
    <Test> Sub CopyWithHelperMarksOfEachGame()
        ' Each entry lists boss and mark pairs for one index, so "A (2)" turns route element "A"
        ' into "A(2)". Split("") gives one empty token, so the loop does not run for indexes 7 and
        ' 8.
        Dim marks = {"E (M)", "A (2) H (1) F (3)", "NE (RJ) SH (RM)", "DI (ワ) PH (バ) TO (RM) DR (RJ)", "STA (矢) GY (RJ)", "FL (PW) PL (JT)", "JU (RJ)", "", ""}
        Dim clFirst As New HashSet(Of Boolean)
        For index = 0 To 8
            ' Index 6 is drawn 50 times so that both orders of CL and JU are likely to appear.
            For draws = 1 To If(index = 6, 50, 1)
                Dim route = Draw(index)
                Dim m = Split(marks(index))
                For k = 0 To m.Length - 2 Step 2
                    Dim at = Array.IndexOf(route, m(k))
                    ' In game 6, JU is marked only when CL comes before it; in every other game
                    ' each listed boss is marked.
                    Dim marked = index <> 6 OrElse Array.IndexOf(route, "CL") < at
                    If index = 6 Then clFirst.Add(marked)
                    If marked Then route(at) &= m(k + 1)
                Next
                If index = 7 Then route(4) &= "(RJ)"
                If index = 8 Then route(3) &= "(RJ)"
                Click("Button2")
                AssertCopied(Join(route, ">"))
                Assert.AreEqual("補助アイテム付で" & vbCrLf & "クリップボードにコピーしました", C("Label9").Text)
            Next
        Next
        Assert.AreEqual(2, clFirst.Count, "game 7 drew both orders of CL and JU")
    End Sub

    <Test> Sub ArrowToggleSwapsRoutes()
        For Each index In {1, 2}
            Dim route = Join(Draw(index), ">")
            For press = 1 To 2
                Click("Button3")
                ' For index 1 the first press adds arrows, and for index 2 it removes them; the
                ' second press reverses that, because both comparisons are true or both false.
                Dim arrowed = (press = 1) = (index = 1)
                AssertCopied(If(arrowed, route, route.Replace(">", "")))
                Assert.AreEqual(If(arrowed, "矢印なしコピー", "矢印ありコピー"), C("Button3").Text)
                Assert.AreEqual(If(arrowed, "矢印ありで", "矢印をカットして") & vbCrLf & "クリップボードにコピーしました", C("Label9").Text)
            Next
        Next
    End Sub

    <Test> Sub CopyButtonsBeforeDrawCopyEmptyAndOnTitleChangeNothing()
        Click("Button2")
        AssertCopied("")
        Click("Button3")
        AssertCopied("")
        ' After index 9 is drawn, Button2 and Button3 must leave all four values unchanged.
        Draw(9)
        Dim before = {C("TextBox1").Text, Clipboard.GetText(), C("Label9").Text, C("Button3").Text}
        Click("Button2")
        Click("Button3")
        CollectionAssert.AreEqual(before, {C("TextBox1").Text, Clipboard.GetText(), C("Label9").Text, C("Button3").Text})
    End Sub

    ' Clicks Button4, then closes the message box it opens and returns the box's text fields.
    Function VersionMessage() As String
        Dim text = ""
        ' Click blocks while the box is open, but this timer still ticks on the box's message
        ' loop. It reads the private string fields of whatever open form is not f, then stops
        ' before closing that form, so it cannot fire a second time.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms
                                   If box IsNot f Then
                                       ' Fields that are not strings give Nothing, which Join
                                       ' writes as empty.
                                       text = String.Join(" ", box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Select(Function(x) TryCast(x.GetValue(box), String)))
                                       t.Stop()
                                       box.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Click("Button4")
        t.Dispose()
        Return text
    End Function

    <Test> Sub VersionShowsItsNumber()
        StringAssert.Contains("Ver. 1.04", VersionMessage())
        Choose(5)
        ' The version text changes once index 5 is chosen.
        StringAssert.Contains("６は神ゲー", VersionMessage())
    End Sub

    <Test> Sub DragMovesTheFormByTheOffset()
        Dim start = f.Location
        ' Pressing at (10,10) and moving to (40,30) shifts the form by (30,20).
        Raise(C("PictureBox1"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(C("PictureBox1"), "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
        Assert.AreEqual(start + New Size(30, 20), f.Location)
        ' A move with no button pressed, raised on the form itself, leaves the form where it is.
        Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        Assert.AreEqual(start + New Size(30, 20), f.Location)
    End Sub
End Class
