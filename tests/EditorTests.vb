Imports CallaRix

''' <summary>
''' The editor's jobs, on a design of 3 / 4 / 2 cells opened with 開始 as a user opens it: faces 1, 3
''' and 5 stand vertical (4 rows of 6 cells), faces 2 and 4 lie horizontal (5 rows of 5 cells),
''' and every other row holds a bar (kude.def's 間隔 1).
''' </summary>
Public Class EditorTests
    Inherits UiTest

    ''' <summary>
    ''' Two steps of depth give 2 * 2 + 1 = 5 faces. The row strings below follow the summary's
    ''' layout: a vertical row of 6 cells and a horizontal row of 5, with only the odd rows holding
    ''' a bar.
    ''' </summary>
    <Fact>
    Public Sub Start_FromCellCounts_OpensTheStartingDesignAndShowsItsSize()
        ' InEditor hands back the main window. Its size boxes are checked after the editor's own
        ' checks have run inside the lambda.
        Dim top = InEditor(Sub(ed)
                               Assert.Equal(5, mapGL(0).ichiToshiNum)
                               ' Face 1 stands vertical, so its rows are 6 cells long. Rows 1 and
                               ' 3 hold the same bar, and rows 2 and 4 stay empty, as a spacing of
                               ' 1 requires.
                               Assert.Equal({"122223", "000000", "122223", "000000"}, {Row(1, 1), Row(1, 2), Row(1, 3), Row(1, 4)})
                               ' Face 2 lies horizontal, so its rows are one cell shorter than
                               ' face 1's.
                               Assert.Equal("12223", Row(2, 1))
                               Assert.Equal("00000", Row(2, 2))
                               ' The drawn picture is read back as a Bitmap. Its corner pixel is
                               ' white, so the design opened with its drawing in place.
                               Assert.Equal(Color.White.ToArgb, DirectCast(ed.PictureBox1.Image, Bitmap).GetPixel(1, 1).ToArgb)
                           End Sub)
        ' 5 cells of 80 + 15 mm, one more thickness and two 20 mm ends; 2 steps of 2 * 30 - 4 * 5 mm.
        Assert.Equal({"530", "625", "80"}, {top.TextZenhaba.Text, top.TextZenTakasa.Text, top.TextOkuyuki.Text})
    End Sub

    <Fact>
    Public Sub Start_WithANonNumericCount_IsRefusedAndOpensNoEditor()
        ' The flag is set only if the editor's body runs, so a refused start leaves it False.
        Dim opened = False
        ' As at the program's start, no design has been made.
        mapGL = Nothing
        defsGL.jobOK = False
        ' The setup runs on the main window before the start is pressed, putting text that is no
        ' count into the width box.
        Dim top = InEditor(Sub(ed) opened = True, setup:=Sub(t) t.TextYokoSu.Text = "abc")
        Assert.False(opened)
        Assert.False(zentaiGL.jobOK)
        ' The refused box is put back to 1 rather than left holding the bad text.
        Assert.Equal("1", top.TextYokoSu.Text)
        ' 読み出し, cancelled, then draws no design and the main window stays.
        Answer("Cancel")
        top.ButLoad.PerformClick()
        ' The one queued answer was taken, so the read dialog did open and was then cancelled.
        Assert.Equal(0, Unanswered)
        Assert.True(top.Visible)
    End Sub

    ''' <summary>
    ''' With ChkKabe checked, the wall sizes are the input and the cell counts are computed from
    ''' them.
    ''' </summary>
    <Fact>
    Public Sub Start_FromWallSizes_ComputesTheCellsAndRemaindersAndOpensAtThatSize()
        Dim top = InEditor(Sub(ed)
                               ' 7 steps of depth give 7 * 2 + 1 faces, as a count of 7 does.
                               Assert.Equal(15, mapGL(0).ichiToshiNum)
                               ' Face 1's row and cell counts come from the 11 by 9 cells worked
                               ' out below.
                               Assert.Equal(10, mapGL(1).retuSu)
                               Assert.Equal(9, mapGL(1).retu(1).narabiSu)
                           End Sub,
                           setup:=Sub(t)
                                      t.ChkKabe.Checked = True
                                      t.TextZenhaba.Text = "1000"
                                      t.TextZenTakasa.Text = "800"
                                      t.TextOkuyuki.Text = "300"
                                  End Sub)
        ' (1000 - 15) \ 95 + 1 = 11 cells with 35 mm over; (800 - 15) \ 95 + 1 = 9 with 25 over.
        Assert.Equal({"11", "9", "7"}, {top.TextYokoSu.Text, top.TextTateSu.Text, top.TextOkuSu.Text})
        ' Each remainder is shown with one decimal, after 余り and a full-width space.
        Assert.Equal({"余り　35.0", "余り　25.0"}, {top.LabAmari1.Text, top.LabAmari2.Text})
    End Sub

    <Fact>
    Public Sub Select_EachModeSelectsItsCellsAndDrawsThemPink()
        InEditor(Sub(ed)
                     ' The six cells of face 1's row 1, in order. The arrays that follow are
                     ' compared cell by cell against them.
                     Dim cells = Enumerable.Range(0, 6).Select(Function(c) Link(1, 1, 1, c)).ToArray()
                     ' Mode A keeps a single cell: clicking cell 2 and then cell 4 leaves only
                     ' cell 4 selected.
                     Key(ed, Keys.A)
                     Click(ed, cells(2))
                     Click(ed, cells(4))
                     Assert.Equal({False, False, False, False, True, False}, cells.Select(Function(i) clickedd(i)))
                     ' Drawn gives the rectangle where cell 4 is painted. Its centre pixel is
                     ' tested for the selection colour.
                     Dim r = Drawn(ed, cells(4))
                     Assert.Equal(Color.Pink.ToArgb, DirectCast(ed.PictureBox1.Image, Bitmap).GetPixel(r.X + r.Width \ 2, r.Y + r.Height \ 2).ToArgb)
                     ' クリック位置: in the leftmost vertical row, the fifth cell is four pitches high.
                     Dim at = GetType(Frmdtl).GetMethod("subClickZahyo", Hidden).Invoke(ed, {LinkG, defsGL})
                     ' X is 0 for the leftmost row. Y is four pitches, each one cell width plus
                     ' one bar width.
                     Assert.Equal(New Point(0, 4 * (defsGL.RcellHaba + defsGL.RkudeHaba)), at)
                     ' A horizontal face's cell in the horizontal section counts its row's 5 cells.
                     Click(ed, Array.FindIndex(LinkG, Function(l) l.GamenBetu = EnumGamen.Horiz AndAlso l.tateyoko = EnumTateyoko.Yoko))
                     ' The ID box counts the 5 cells of a horizontal row, not the 6 of a vertical
                     ' one.
                     Assert.Contains("セル / 5 ", ed.TextID.Text)

                     ' Mode S toggles each clicked cell. Cells 2 and 4 stay on, and cell 3,
                     ' clicked twice, ends off.
                     Key(ed, Keys.S)
                     Click(ed, cells(2))
                     Click(ed, cells(4))
                     Click(ed, cells(3))
                     Click(ed, cells(3))
                     Assert.Equal({False, False, True, False, True, False}, cells.Select(Function(i) clickedd(i)))
                     ' A white filler beside the vertical view is no cell: a click on it changes nothing.
                     Dim before = clickedd.ToArray()
                     ' A click on an element of GamenBetu 8 must leave the selection array exactly
                     ' as it was copied.
                     Click(ed, Array.FindIndex(LinkG, Function(l) l.GamenBetu = 8))
                     Assert.Equal(before, clickedd)

                     ' A bar is selected whole from its start, a middle cell or its end, and
                     ' not the bar of the next row.
                     Key(ed, Keys.R)
                     ' Row mode selects row 2 and V places a bar there, so the next row holds a
                     ' bar that Q must not take.
                     Click(ed, Link(1, 1, 2, 0))
                     Key(ed, Keys.V)
                     Key(ed, Keys.Q)
                     For Each c In {0, 2, 5}
                         Click(ed, cells(c))
                         ' Whichever of cells 0, 2 or 5 is clicked, all six cells end selected.
                         Assert.All(cells, Sub(i) Assert.True(clickedd(i)))
                         Assert.False(clickedd(Link(1, 1, 2, 0)))
                     Next

                     ' Mode W selects the run between two clicks: cells 1 to 4 inclusive, here
                     ' four cells.
                     Key(ed, Keys.W)
                     Click(ed, cells(1))
                     Click(ed, cells(4))
                     Assert.Equal({False, True, True, True, True, False}, cells.Select(Function(i) clickedd(i)))

                     ' Select is lazy, so each key is pressed only when Assert.Equal walks the
                     ' list. The text read is the radio button that key leaves checked.
                     Dim modes = {Keys.R, Keys.D, Keys.F}.Select(Function(k)
                                                                    Key(ed, k)
                                                                    Return Controls(ed).OfType(Of RadioButton)().Single(Function(b) b.Checked).Text
                                                                End Function)
                     Assert.Equal({"１つ列", "複数列", "複数　本"}, modes)
                 End Sub)
        ' On 4 / 3 / 2 the last cell of the view from above holds a bar, and selects it.
        InEditor(Sub(ed)
                     Key(ed, Keys.Q)
                     Click(ed, LinkG.Length - 1)
                     Assert.True(clickedd(LinkG.Length - 1))
                 End Sub, setup:=Sub(t)
                                     t.TextYokoSu.Text = "4"
                                     t.TextTateSu.Text = "3"
                                 End Sub)
    End Sub

    <Fact>
    Public Sub PlaceAndErase_ChangeTheSelectedCellOrRow()
        InEditor(Sub(ed)
                     ' Mode A with one cell of the empty row 2 selected; V then places the piece
                     ' shown below.
                     Key(ed, Keys.A)
                     Click(ed, Link(1, 1, 2, 2))
                     Key(ed, Keys.V)
                     Assert.Equal("012300", Row(1, 2))
                     Click(ed, Link(1, 1, 2, 2))
                     ' X on the same selected cell clears the whole placed piece, not just the
                     ' clicked cell.
                     Key(ed, Keys.X)
                     Assert.Equal("000000", Row(1, 2))

                     Key(ed, Keys.R)
                     Click(ed, Link(1, 1, 2, 0))
                     ' In row mode, ButSonyu fills the selected empty row with the same bar that
                     ' row 1 holds.
                     ed.ButSonyu.PerformClick()
                     Assert.Equal("122223", Row(1, 2))
                     Click(ed, Link(1, 1, 2, 0))
                     ed.ButSakujo.PerformClick()
                     Assert.Equal("000000", Row(1, 2))

                     ' Erasing the cell before a half piece's end takes that end away too.
                     Key(ed, Keys.Q)
                     Click(ed, Link(1, 1, 1, 2))
                     ' Q selects the whole bar and ButHann halves it. Mode A then picks cell 4 of
                     ' that halved piece for erasing.
                     ed.ButHann.PerformClick()
                     Key(ed, Keys.A)
                     Click(ed, Link(1, 1, 1, 4))
                     Key(ed, Keys.X)
                     Assert.Equal("677800", Row(1, 1))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CutAndHalf_CutOrJoinTheSelectedCellsAndSplitTheSelectedPiece()
        InEditor(Sub(ed)
                     Key(ed, Keys.A)
                     Click(ed, Link(1, 1, 1, 2))
                     ' ButCut on one cell of a bar puts a joint at cell 2. That cell's value in
                     ' narabiIDVol changes with it.
                     ed.ButCut.PerformClick()
                     Assert.Equal("124223", Row(1, 1))
                     Assert.Equal("40.4", mapGL(1).retu(1).narabiIDVol(2))
                     ' The piece after the joint shows the start extension that the tally gives it.
                     Click(ed, Link(1, 1, 1, 3))
                     ' The start-extension box must equal TNobi of the tallied piece that begins
                     ' at cell 2, as subGetHiroi computes it.
                     Assert.Equal(subGetHiroi(mapGL, kihonSqG).First(Function(p) p.ichiYokoNum = 2).TNobi.ToString, ed.ComBShi.Text)
                     Click(ed, Link(1, 1, 1, 2))
                     ' Cutting the same cell again joins the pieces, and cell 2's value goes back
                     ' to the plain cell width.
                     ed.ButCut.PerformClick()
                     Assert.Equal("122223", Row(1, 1))
                     Assert.Equal(defsGL.RcellHaba.ToString, mapGL(1).retu(1).narabiIDVol(2))

                     Key(ed, Keys.S)
                     Click(ed, Link(1, 1, 1, 2))
                     Click(ed, Link(1, 1, 1, 3))
                     ' In mode S, one press cuts both selected cells. A second press with the same
                     ' selection joins both again.
                     ed.ButCut.PerformClick()
                     Assert.Equal("124423", Row(1, 1))
                     ed.ButCut.PerformClick()
                     Assert.Equal("122223", Row(1, 1))

                     Key(ed, Keys.Q)
                     Click(ed, Link(1, 1, 1, 2))
                     ed.ButHann.PerformClick()
                     ' Halving the selected bar changes every code of the row. Halving it again
                     ' restores the whole bar.
                     Assert.Equal("677778", Row(1, 1))
                     Click(ed, Link(1, 1, 1, 2))
                     ed.ButHann.PerformClick()
                     Assert.Equal("122223", Row(1, 1))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Extensions_GoOntoTheEndsOfTheSelectedPiece()
        InEditor(Sub(ed)
                     Key(ed, Keys.Q)
                     Click(ed, Link(1, 1, 1, 2))
                     ed.ComBShi.Text = "30"
                     ed.ComBSyu.Text = "25"
                     ' ButNobiS puts the start length on Tnobi(0) and the end length on Enobi(5),
                     ' the first and last cells. Both also show in narabiIDVol at those cells.
                     ed.ButNobiS.PerformClick()
                     With mapGL(1).retu(1)
                         Assert.Equal({30.0F, 25.0F}, { .Tnobi(0), .Enobi(5)})
                         Assert.Equal({"30", "25"}, { .narabiIDVol(0), .narabiIDVol(5)})
                     End With
                     ' The box keeps the length just applied.
                     Assert.Equal("30", ed.ComBShi.Text)
                     ' A length that is no number is refused and changes nothing.
                     ed.ComBShi.Text = "abc"
                     ed.ButNobiS.PerformClick()
                     Assert.Equal(30.0F, mapGL(1).retu(1).Tnobi(0))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Move_StepsThroughFacesRowsAndPlanesWithinTheDesign()
        ' Each counter climbs to its last face, row or plane, repeats it once, then falls back to
        ' 1 and repeats that. There are 3 faces, 4 rows and 5 planes.
        InEditor(Sub(ed) Assert.Equal({"1 2 3 3 2 1 1", "1 2 3 4 4 3 2 1 1", "1 2 3 4 5 5 4 3 2 1 1"}, Walk(ed)))
    End Sub

    ''' <summary>
    ''' Presses each pair of move buttons (手前 / 奥へ, 右へ / 左へ, 上へ / 下へ) one step past each end
    ''' and gives the counters seen on the way.
    ''' </summary>
    Friend Shared Function Walk(ed As Frmdtl) As String()
        ' Each tuple holds the forward button, the back button and the box whose text counts the
        ' position.
        Dim pairs = {(ed.Butmae, ed.ButOku, ed.TextMen), (ed.ButMae2, ed.ButOku2, ed.TextRetu), (ed.ButHorF, ed.ButHorB, ed.TextHoriz)}
        Return pairs.Select(Function(p)
                                ' The list starts with the current value, so on the first check
                                ' seen(seen.Count - 2) exists.
                                Dim seen As New List(Of String) From {p.Item3.Text}
                                ' A press that leaves the counter unchanged ends the loop. Each
                                ' end is therefore recorded twice, as in "3 3".
                                Do
                                    p.Item1.PerformClick()
                                    seen.Add(p.Item3.Text)
                                Loop Until seen(seen.Count - 1) = seen(seen.Count - 2)
                                ' The same stop rule runs backward, so the walk closes on "1 1".
                                Do
                                    p.Item2.PerformClick()
                                    seen.Add(p.Item3.Text)
                                Loop Until seen(seen.Count - 1) = seen(seen.Count - 2)
                                Return String.Join(" ", seen)
                            End Function).ToArray()
    End Function

    <Fact>
    Public Sub View_DragPansAndZoomsAndOriginRedraws()
        InEditor(Sub(ed)
                     ' With ChkGenten on, a drag moves the origin. From (100, 100) to (110, 95), X
                     ' rises by 2 * 10 = 20 and Y rises by 2 * 5 = 10, against the mouse's upward
                     ' move.
                     ed.ChkGenten.Checked = True
                     Mouse(ed, "PictureBox1_MouseMove", 100, 100)
                     Dim x = CInt(ed.TextIdoX.Text), y = CInt(ed.TextIdoY.Text)
                     Mouse(ed, "PictureBox1_MouseMove", 110, 95)
                     Assert.Equal({x + 20, y + 10}, {CInt(ed.TextIdoX.Text), CInt(ed.TextIdoY.Text)})

                     ' Checking ChkKakusyuku clears ChkGenten. A move of 16 pixels right then adds
                     ' 2 to the scale, and iniPlot.ex holds that scale divided by 100.
                     ed.ChkKakusyuku.Checked = True
                     Assert.False(ed.ChkGenten.Checked)
                     Dim scale = CInt(ed.TextScalX.Text)
                     Mouse(ed, "PictureBox1_MouseMove", 126, 95)
                     Assert.Equal(scale + 2, CInt(ed.TextScalX.Text))
                     Assert.Equal((scale + 2) / 100, iniPlot.ex, 6)

                     Dim before = ed.PictureBox1.Image
                     ' ButGenjo redraws into a new Image object rather than the one it replaced.
                     ed.ButGenjo.PerformClick()
                     Assert.NotSame(before, ed.PictureBox1.Image)
                     ' An emptied pitch box is drawn with pitch 1.
                     ed.TextHPitch.Text = ""
                     ed.ButGenjo.PerformClick()
                     Assert.Equal("1", ed.TextHPitch.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub GroupSelect_SelectsEveryBarOfTheGroup()
        InEditor(Sub(ed)
                     Dim probe = {Link(1, 1, 1, 2), Link(1, 2, 1, 2), Link(2, 1, 1, 2), Link(1, 1, 2, 2)}
                     ' Select is lazy, so the three buttons are pressed one by one as Assert.Equal
                     ' enumerates picks. Each row of flags is taken right after its own press.
                     Dim picks = {ed.ButTateFo, ed.BuYokoFo, ed.ButGawaFo}.Select(Function(b)
                                                                                   b.PerformClick()
                                                                                   Return probe.Select(Function(i) clickedd(i)).ToArray()
                                                                               End Function)
                     ' Each group button selects exactly its own probe. The fourth probe, in face
                     ' 1's empty row 2, is never selected.
                     Assert.Equal({({True, False, False, False}), ({False, True, False, False}), ({False, False, True, False})}, picks)
                 End Sub)
    End Sub

    <Fact>
    Public Sub CopyTowardTheFront_CopiesRowCellAndFaceAfterTheQuestion()
        InEditor(Sub(ed)
                     Key(ed, Keys.R)
                     Click(ed, Link(1, 1, 2, 0))
                     Key(ed, Keys.V)
                     Click(ed, Link(1, 1, 2, 0))
                     ' The cancelled question leaves face 3's row 2 empty.
                     Answer("Cancel")
                     ed.ButRetuCopy.PerformClick()
                     Assert.Equal("000000", Row(3, 2))
                     Answer("OK")
                     ' Once confirmed, the bar is copied to faces 3 and 5, the other vertical
                     ' faces. Horizontal face 2 stays empty.
                     ed.ButRetuCopy.PerformClick()
                     Assert.Equal({"122223", "122223", "00000"}, {Row(3, 2), Row(5, 2), Row(2, 2)})

                     Key(ed, Keys.A)
                     Click(ed, Link(1, 1, 4, 2))
                     Key(ed, Keys.V)
                     Click(ed, Link(1, 1, 4, 2))
                     Answer("OK")
                     ' The single placed piece at cell 2 of row 4 is copied into the same place on
                     ' faces 3 and 5.
                     ed.ButCellCopy.PerformClick()
                     Assert.Equal({"012300", "012300"}, {Row(3, 4), Row(5, 4)})

                     Key(ed, Keys.R)
                     Click(ed, Link(1, 2, 2, 0))
                     Key(ed, Keys.V)
                     Click(ed, Link(1, 2, 2, 0))
                     Answer("OK")
                     ' Face 2's new bar is copied to face 4, the other horizontal face.
                     ed.ButMenCopy.PerformClick()
                     Assert.Equal("12223", Row(4, 2))
                     ' The copies keep their own ends: an extension set on face 1 leaves face 3 alone.
                     Key(ed, Keys.Q)
                     Click(ed, Link(1, 1, 1, 2))
                     ed.ComBShi.Text = "30"
                     ed.ButNobiS.PerformClick()
                     Assert.Equal({30.0F, 0}, {mapGL(1).retu(1).Tnobi(0), mapGL(3).retu(1).Tnobi(0)})
                 End Sub)
    End Sub

    <Fact>
    Public Sub AddAndRemove_RowsAndFacesFollowTheAnswerAndKeepTheSizes()
        ' A lambda, so each call reads the current sizes after the step before it.
        Dim sizes = Function() {zentaiGL.sunpoYokoSize, zentaiGL.sunpoTateSize, zentaiGL.sunpoOkuSize}
        InEditor(Sub(ed)
                     Click(ed, Link(1, 1, 2, 0))
                     ' Two answers are queued: the first picks adding, the second confirms.
                     Answer("増やす", "OK")
                     ed.ButRetuIns.PerformClick()
                     ' A row is added to all three vertical faces, 4 to 5. The width grows by one
                     ' cell of 80 plus 15, from 530 to 625.
                     Assert.Equal({5, 5, 5}, {mapGL(1).retuSu, mapGL(3).retuSu, mapGL(5).retuSu})
                     ' Horizontal rows grow from 5 to 6 cells, and the new horizontal row 2 is
                     ' empty.
                     Assert.Equal({"122223", "000000"}, {Row(2, 1), Row(2, 2)})
                     Assert.Equal({625.0F, 625, 80}, sizes())

                     Click(ed, Link(1, 1, 2, 0))
                     Answer("減らす", "OK")
                     ed.ButRetuIns.PerformClick()
                     Assert.Equal(4, mapGL(1).retuSu)
                     ' After removal, the vertical faces are back to 4 rows and horizontal rows to
                     ' 5 cells. Bars remain in place, down to face 4's row 5.
                     Assert.Equal({"12223", "12223"}, {Row(2, 1), Row(4, 5)})
                     Assert.Equal({530.0F, 625, 80}, sizes())

                     Click(ed, Link(1, 1, 1, 1))
                     ' Adding a plane adds 2 faces, 5 to 7, and 40 mm of depth, 80 to 120. The
                     ' second press, cancelled, changes neither.
                     Answer("増やす")
                     ed.ButMenIns.PerformClick()
                     Answer("キャンセル")
                     ed.ButMenIns.PerformClick()
                     Assert.Equal(7, mapGL(0).ichiToshiNum)
                     Assert.Equal({530.0F, 625, 120}, sizes())
                     ' Removing takes away the pair of the selected cell, here of the horizontal face 6.
                     ed.Butmae.PerformClick()
                     ed.Butmae.PerformClick()
                     Click(ed, Link(1, 6, 3, 3))
                     Answer("減らす")
                     ed.ButMenIns.PerformClick()
                     ' Removing the plane takes the face count and depth back to 5 and 80.
                     Assert.Equal(5, mapGL(0).ichiToshiNum)
                     Assert.Equal({530.0F, 625, 80}, sizes())

                     ' The front face, the last one, and the end rows, the first and the last, are
                     ' refused before the question.
                     Answer("キャンセル")
                     Click(ed, Link(1, 5, 3, 3))
                     ed.ButMenIns.PerformClick()
                     ' The queued キャンセル is still unused, because the refusal came before any
                     ' question.
                     Assert.Equal(1, Unanswered)
                     ' Two steps back return to face 1, where rows 1 and 4 are the end rows.
                     ed.ButOku.PerformClick()
                     ed.ButOku.PerformClick()
                     For Each r In {1, 4}
                         Click(ed, Link(1, 1, r, 1))
                         ed.ButRetuIns.PerformClick()
                         Assert.Equal(1, Unanswered)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveThenRead_BringsBackTheSameDesign()
        ' The file is deleted first, so a read can only succeed if the save wrote it.
        Dim file = Work & "design.qde"
        IO.File.Delete(file)
        InEditor(Sub(ed)
                     Key(ed, Keys.R)
                     Click(ed, Link(1, 1, 2, 1))
                     Key(ed, Keys.V)
                     ' Every row of faces 1 to 5 is kept as its code string, with each face's own
                     ' row count.
                     Dim saved = Enumerable.Range(1, 5).SelectMany(Function(m) Enumerable.Range(1, mapGL(m).retuSu).Select(Function(r) Row(m, r))).ToArray()
                     Answer(file)
                     ed.ButSave.PerformClick()
                     Click(ed, Link(1, 1, 2, 1))
                     ' The placed bar is erased after saving, so reading must bring it back.
                     Key(ed, Keys.X)
                     Answer(file)
                     ed.ButLoad.PerformClick()
                     Assert.Equal(saved, Enumerable.Range(1, 5).SelectMany(Function(m) Enumerable.Range(1, mapGL(m).retuSu).Select(Function(r) Row(m, r))))
                     ' Reading restores the overall sizes as well as the rows.
                     Assert.Equal({530.0F, 625, 80}, {zentaiGL.sunpoYokoSize, zentaiGL.sunpoTateSize, zentaiGL.sunpoOkuSize})
                     ' A row added after reading changes the width by one cell only.
                     Click(ed, Link(1, 1, 2, 1))
                     Answer("増やす", "OK")
                     ed.ButRetuIns.PerformClick()
                     ' 530 + 95 = 625: the read design adds one cell and one bar width, the same
                     ' as a freshly made one.
                     Assert.Equal(625.0F, zentaiGL.sunpoYokoSize)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Read_ADesignStartedTheOtherWay_CanBeWalkedThrough()
        Dim file = Work & "yoko.qde"
        IO.File.Delete(file)
        InEditor(Sub(ed)
                     Answer(file)
                     ed.ButSave.PerformClick()
                 End Sub, setup:=Sub(t) t.RadSyoko.Checked = True)
        InEditor(Sub(ed)
                     Answer(file)
                     ed.ButLoad.PerformClick()
                     ' Face 1 reads back with tateyoko 2, and the file dialog's filter ends with
                     ' an all-files entry.
                     Assert.Equal(2, mapGL(1).tateyoko)
                     Assert.EndsWith("|*.*", ed.OpenDlog1.Filter)
                     Assert.Equal({"1 2 3 3 2 1 1", "1 2 3 4 4 3 2 1 1", "1 2 3 4 5 5 4 3 2 1 1"}, Walk(ed))
                 End Sub)
        ' 読み出し on the main window opens the same design in the editor.
        InEditor(Sub(ed) Assert.Equal("12223", Row(1, 1)), setup:=Sub(t) Answer(file), press:=Function(t) t.ButLoad)
    End Sub

    <Fact>
    Public Sub SavePicture_WritesTheDrawingAsAJpeg()
        Dim file = Work & "drawing.jpg"
        IO.File.Delete(file)
        ' The design file is deleted too, so the save below writes it anew and its name is the one
        ' offered later.
        IO.File.Delete(Work & "picture.qde")
        InEditor(Sub(ed)
                     ' After a design is saved, the picture is offered under its name without .qde.
                     Answer(Work & "picture.qde")
                     ed.ButSave.PerformClick()
                     Answer("Cancel")
                     ' The cancelled dialog still received the offered name, which is checked
                     ' below.
                     ed.ButJpg.PerformClick()
                     Assert.Equal("picture.jpg", Path.GetFileName(ed.SaveDlog1.FileName))
                     Answer(file)
                     ed.ButJpg.PerformClick()
                     ' Using releases the JPEG file once it is checked. Its format must be Jpeg
                     ' and its size the picture box image's size.
                     Using saved = Image.FromFile(file)
                         Assert.Equal(Imaging.ImageFormat.Jpeg, saved.RawFormat)
                         Assert.Equal(ed.PictureBox1.Image.Size, saved.Size)
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub Finish_AsksThenClosesTheEditor()
        InEditor(Sub(ed)
                     Answer("Cancel")
                     ' The button is found by its caption, which holds a full-width space. Cancel
                     ' keeps the editor shown, and OK hides it.
                     Button(ed, "終　了").PerformClick()
                     Assert.True(ed.Visible)
                     Answer("OK")
                     Button(ed, "終　了").PerformClick()
                     Assert.False(ed.Visible)
                 End Sub)
    End Sub
End Class
