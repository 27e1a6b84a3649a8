' Draws the selected part of a wiring map into PictureBox1 and lets the user pick cells on it with
' the mouse. subGrpDraw reads the face, column and width text boxes and narrows the map through
' three Module2 selection calls. It then draws the rectangles and keeps their screen positions in
' kukeiDG, and adds markers, guide lines and labels. A MouseUp hit-tests kukeiDG, and the position
' of the hit rectangle serves as the index into LinkG and clickedd, so subGrpDraw must have run
' before clicks mean anything. The handler sets clickedd according to the selected mode radio
' button, shows the cell's details through ViewtextBox and redraws. Dragging with ChkGenten or
' ChkKakusyuku checked edits the offset or scale boxes and redraws on every move.
Partial Public Class Frmdtl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs with Rad1hon in the click handler: with this one checked, a whole wiring run is
    ''' selected without clearing earlier selections.
    ''' </summary>
    Private WithEvents RadHukuHon As System.Windows.Forms.RadioButton


    ''' <summary>
    ''' Rebuilds the whole picture from the current map state and text boxes. drawd's graphics,
    ''' font, pen and brush are created here and disposed at the end, so drawd can only be drawn
    ''' with while this call runs.
    ''' </summary>
    Friend Sub subGrpDraw()                        'PictureBox1

        ' A zero width or height gives a product of 0, which skips drawing, since a Bitmap cannot
        ' be made with a zero size.
        If defsGL.jobOK AndAlso (PictureBox1.Width * PictureBox1.Height) >= 1 Then
            Dim myPen As Pen = New Pen(Color.Black, 2 / iniPlot.w)
            Dim myF As Font = New Font("MS UI Gothic", 10)
            Dim real1 As Integer = 0
            Dim narabiKosu As Integer = 0
            Dim narabiHaba As Integer = 0
            Dim kensu As Integer

            ' A non-numeric entry is replaced by 1 in both the local and the box, so the box shows
            ' the value used; CInt rounds a decimal entry, so "1.5" becomes 2.
            If IsNumeric(TextMen.Text) Then                             '描画面の確認
                real1 = CInt(TextMen.Text)
            Else
                real1 = 1
                TextMen.Text = "1"
            End If
            If IsNumeric(TextRetu.Text) Then                            '描画中央列の確認
                narabiKosu = CInt(TextRetu.Text)
            Else
                narabiKosu = 1
                TextRetu.Text = "1"
            End If

            If IsNumeric(TextHoriz.Text) Then                           '描画横幅列数の確認
                narabiHaba = CInt(TextHoriz.Text)
            Else
                narabiHaba = 1
                TextHoriz.Text = "1"
            End If

            ' A fresh bitmap sized to the box is made on every redraw, and drawd.drawS draws into
            ' it. The one it replaces is disposed.
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            PictureBox1.Image = New Bitmap(PictureBox1.Width, PictureBox1.Height)   ' イメージオブジェクトを作成する
            With drawd
                .drawS = Graphics.FromImage(PictureBox1.Image)
                .GL = New Point(0, 0)                                                 'GenTen L T
                .myf = New Font("MS UI Gothic", 10)
                .myp = New Pen(Color.WhiteSmoke, 2)                               ' 色、太さ２ピクセルのペンを作成する
                .brs = New SolidBrush(Color.White)
                .backCol = Color.White
                .lineCol1 = Color.Black                       '線色
                .lineCol2 = Color.Blue
                .prtDraw = False
            End With

            myPen.Color = Color.Magenta

            ' iniPlot goes to setPB1 before any subPlX or subPlY conversion below uses it.
            setPB1(iniPlot)            'Frmset
            Dim seru As New Point()
            If Not IsNumeric(TextHPitch.Text) Then TextHPitch.Text = "1"
            If Not IsNumeric(TextVPitch.Text) Then TextVPitch.Text = "1"
            seru.X = CInt(TextHPitch.Text)
            seru.Y = CInt(TextVPitch.Text)

            drawd.drawS.Clear(Color.White)

            ' drawrectG is threaded through three calls, each taking the previous result: the
            ' first uses the face number real1, the second the centre column narabiKosu, the third
            ' the width narabiHaba. Their order sets the order in which the filters apply.
            drawrectG = Module2.subSelect(mapGL, Module2.kihonSqG, Module2.LinkG, real1, kensu, SelHorizGL, SelTateGL)
            drawrectG = Module2.subSelTate(mapGL, Module2.kihonSqG, Module2.LinkG, real1, narabiKosu, drawrectG, kensu, SelHorizGL)
            drawrectG = Module2.subSelHoriz(mapGL, Module2.kihonSqG, Module2.LinkG, real1, SelTateGL, drawrectG, kensu, narabiHaba)         '横幅の抽出

            ' A nonzero inttateStartG swaps which of mapGL(1) and mapGL(2) supplies the tate and
            ' yoko numbers kept on mapGL(0). ViewtextBox later shows these values.
            With mapGL(0)
                If inttateStartG <> 0 Then
                    .ichiTateNum = mapGL(2).retuSu
                    .ichiYokoNum = mapGL(1).retuSu
                Else
                    .ichiTateNum = mapGL(1).retuSu
                    .ichiYokoNum = mapGL(2).retuSu
                End If
            End With

            ' The returned rectangles stay in kukeiDG after this call; the click handler hit-tests
            ' them, and each one's position is read as a LinkG index.
            kukeiDG = subDrawRect(drawrectG, drawd, iniPlot)

            ' Starting at X 0 and Y 999 makes the loop find the rightmost X and topmost Y from
            ' index 1 on; index 0 is not looked at. Rectangles at (50,300) and (120,80) give
            ' (120,80), then (130,70) after the 10-pixel margin; with one or no rectangles it ends
            ' as (10,989).
            Dim genten As New Point(0, 999)
            For i As Integer = 1 To kukeiDG.Length - 1
                genten.X = Math.Max(kukeiDG(i).X, genten.X)           '最大右
                genten.Y = Math.Min(kukeiDG(i).Y, genten.Y)           '最大上
            Next
            genten.X = genten.X + 10
            genten.Y = genten.Y - 10

            ' Both arrays hold indices 0 to 3, so DrawMK can have at most four entries or the loop
            ' runs out of range.
            Dim DrawMKP(3) As Rectangle
            Dim port(3) As point4

            For i As Integer = 0 To DrawMK.Length - 1
                With DrawMKP(i)                                     '線の太さ決める。
                    ' Model coordinates are shifted by iniPlot.genten before conversion to pixels.
                    ' Size is scaled by twice the zoom, so a width of 5 at ex 1.5 becomes 15
                    ' pixels.
                    .X = subPlX(DrawMK(i).X + iniPlot.genten.X, iniPlot)
                    .Y = subPlY(DrawMK(i).Y + iniPlot.genten.Y, iniPlot)
                    .Width = CInt(DrawMK(i).Width * iniPlot.ex * 2)
                    .Height = CInt(DrawMK(i).Height * iniPlot.ey * 2)
                End With
            Next

            ' Markers 0 and 2 get vertical lines from the marker to genten.Y, set 2 pixels right;
            ' markers 1 and 3 get horizontal lines to genten.X, set 2 pixels down. The lines are
            ' drawn before the filled ellipses, so the markers cover their ends.
            Dim myPens As New Pen(Brushes.OrangeRed, 2)
            With port(0)
                ' ReDim to 2 gives indices 0 to 2; only 1 and 2 are used as the line's ends.
                ReDim .plot4(2)
                .plot4(1).X = subPlX(DrawMK(0).X + iniPlot.genten.X, iniPlot) + 2
                .plot4(1).Y = subPlY(DrawMK(0).Y + iniPlot.genten.Y, iniPlot)
                .plot4(2).X = subPlX(DrawMK(0).X + iniPlot.genten.X, iniPlot) + 2
                .plot4(2).Y = genten.Y
                drawd.drawS.DrawLine(myPens, .plot4(1), .plot4(2))
            End With
            With port(1)
                ReDim .plot4(2)
                .plot4(1).X = subPlX(DrawMK(1).X + iniPlot.genten.X, iniPlot)
                .plot4(1).Y = subPlY(DrawMK(1).Y + iniPlot.genten.Y, iniPlot) + 2
                .plot4(2).X = genten.X
                .plot4(2).Y = subPlY(DrawMK(1).Y + iniPlot.genten.Y, iniPlot) + 2
                drawd.drawS.DrawLine(myPens, .plot4(1), .plot4(2))
            End With

            With port(2)
                ReDim .plot4(2)
                .plot4(1).X = subPlX(DrawMK(2).X + iniPlot.genten.X, iniPlot) + 2
                .plot4(1).Y = subPlY(DrawMK(2).Y + iniPlot.genten.Y, iniPlot)
                .plot4(2).X = subPlX(DrawMK(2).X + iniPlot.genten.X, iniPlot) + 2
                .plot4(2).Y = genten.Y
                drawd.drawS.DrawLine(myPens, .plot4(1), .plot4(2))
            End With
            With port(3)
                ReDim .plot4(2)
                .plot4(1).X = subPlX(DrawMK(3).X + iniPlot.genten.X, iniPlot)
                .plot4(1).Y = subPlY(DrawMK(3).Y + iniPlot.genten.Y, iniPlot) + 2
                .plot4(2).X = genten.X
                .plot4(2).Y = subPlY(DrawMK(3).Y + iniPlot.genten.Y, iniPlot) + 2
                drawd.drawS.DrawLine(myPens, .plot4(1), .plot4(2))
            End With

            Dim myBrush As Brush = Brushes.DarkOrange
            drawd.drawS.FillEllipse(myBrush, DrawMKP(0))
            drawd.drawS.FillEllipse(myBrush, DrawMKP(1))
            drawd.drawS.FillEllipse(myBrush, DrawMKP(2))
            drawd.drawS.FillEllipse(myBrush, DrawMKP(3))

            ' Label positions are offsets from the first selected rectangle, in model units, taken
            ' before conversion, so the labels move and scale with the drawing.
            Dim dStrP(4) As DStrM
            With dStrP(0)
                .ichi.X = subPlX(drawrectG(0).X - 330 + iniPlot.genten.X, iniPlot)
                .ichi.Y = subPlY(drawrectG(0).Y - 150 + iniPlot.genten.Y, iniPlot)
                .strin = "手前　←　奥　　　　　　　手前に視点　"
                .brs = Brushes.Magenta
            End With

            With dStrP(1)
                .ichi.X = subPlX(drawrectG(0).X - 200 + iniPlot.genten.X, iniPlot)
                .ichi.Y = subPlY(drawrectG(0).Y - 150 + iniPlot.genten.Y, iniPlot) + 20
                .brs = Brushes.Magenta
            End With

            With dStrP(2)
                .ichi.X = subPlX(drawrectG(0).X - 200 + iniPlot.genten.X, iniPlot)
                .ichi.Y = subPlY(drawrectG(0).Y - 250 + iniPlot.genten.Y, iniPlot)
                .strin = " 奥     　　　　　　 上に視点　"
                .brs = Brushes.Magenta
            End With

            With dStrP(3)
                .ichi.X = subPlX(drawrectG(0).X - 200 + iniPlot.genten.X, iniPlot)
                .ichi.Y = subPlY(drawrectG(0).Y - 330 + iniPlot.genten.Y, iniPlot)
                .strin = " ↓"
                .brs = Brushes.Magenta
            End With

            With dStrP(4)
                .ichi.X = subPlX(drawrectG(0).X - 200 + iniPlot.genten.X, iniPlot)
                .ichi.Y = subPlY(drawrectG(0).Y - 400 + iniPlot.genten.Y, iniPlot)
                .strin = "手前　"
                .brs = Brushes.Magenta
            End With


            For i As Integer = 0 To 4
                drawd.drawS.DrawString(dStrP(i).strin, myF, dStrP(i).brs, dStrP(i).ichi.X, dStrP(i).ichi.Y)
            Next
            Call subDrawStrs(drawd, iniPlot)
            ' Every graphics object made in this call is released here; the bitmap itself stays on
            ' as PictureBox1.Image until the next redraw replaces it.
            drawd.drawS.Dispose() : drawd.myf.Dispose() : drawd.myp.Dispose() : drawd.brs.Dispose()
            myPen.Dispose() : myF.Dispose() : myPens.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Finds the run that holds the selected cell in its row and stores the combo box extensions on
    ''' it. Start codes 1 and 4 record startNo, end codes 3 and 6 record endNo, and single-cell
    ''' codes 7 and 8 set both. The scan stops at the first end at or after the selected cell. For
    ''' codes "0123" with cell 2 selected, startNo is 1 and endNo is 3. Other codes are passed over,
    ''' and both indices stay 0 when nothing sets them.
    ''' </summary>
    Friend Sub nobiSet()
        Dim startNo As Integer
        Dim endNo As Integer
        Dim taisyo As Integer = 0
        Dim doFlag As Boolean = False

        With mapGL(LinkG(selectNumG).menBango).retu(LinkG(selectNumG).retuBango)
            For taisyo = 0 To .narabiSu - 1
                If taisyo = LinkG(selectNumG).cellBango Then doFlag = True
                Select Case .narabiIDA(taisyo)
                    Case "0"c
                    Case "1"c, "4"c
                        startNo = taisyo
                    Case "3"c, "6"c
                        endNo = taisyo
                        If doFlag Then Exit For
                    Case "7"c, "8"c
                        startNo = taisyo
                        endNo = taisyo
                        If doFlag Then Exit For

                End Select
            Next

            ' An out-of-range or non-numeric combo entry is stored as -1 (see subCHKcomb).
            .Tnobi(startNo) = subCHKcomb(ComBShi.Text)
            .Enobi(endNo) = subCHKcomb(ComBSyu.Text)

        End With
    End Sub

    ''' <summary>
    ''' Accepts a value only when it lies strictly between minus and plus twice DcellHaba, and
    ''' returns -1 otherwise. With DcellHaba 100, "150" gives 150, while "200" and "abc" give -1.
    ''' </summary>
    Private Function subCHKcomb(ByVal inTxt As String) As Single
        Dim Tnobi As Single

        If IsNumeric(inTxt) Then
            If ((-defsGL.DcellHaba * 2) < CType(inTxt, Single)) And (CType(inTxt, Single) < (defsGL.DcellHaba * 2)) Then
                Tnobi = CType(inTxt, Single)
            Else
                Tnobi = -1
            End If
        Else
            Tnobi = -1
        End If
        Return Tnobi
    End Function

    ''' <summary>
    ''' Adds the text only when no item has the same numeric value, so "1.0" is a duplicate of "1".
    ''' CSng throws on non-numeric text, so both the items and TText must be numbers stored as
    ''' strings.
    ''' </summary>
    Private Sub subcombadd(ByRef ComB As ComboBox, ByVal TText As String)
        Dim hanteiFlg As Boolean = False
        For Each quantity As String In ComB.Items
            If CSng(quantity) = CSng(TText) Then
                hanteiFlg = True
            End If
        Next
        If Not hanteiFlg Then ComB.Items.Add(TText)
    End Sub

    ''' <summary>
    ''' Clears both selection flag arrays over LinkG's length, so each must be at least that long.
    ''' </summary>
    Private Sub LinkCLR()
        For I As Integer = 0 To LinkG.Length - 1                    'クリック解除
            clickedd(I) = False                                     'クリックした。
            clickZaii(I) = False
        Next
    End Sub

    ''' <summary>
    ''' Runs on MouseUp and does nothing until a draw has filled kukeiDG. TextMX and TextMY show the
    ''' pointer converted back to model coordinates.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        If defsGL.jobOK Then
            If Not IsNothing(kukeiDG) Then
                TextMX.Text = subGetX(e.X, iniPlot)
                TextMY.Text = subGetY(e.Y, iniPlot)
                Dim mx As Integer
                Dim my As Integer

                If e.X >= 0 Then
                    If e.X <= iniPlot.w Then
                        mx = e.X
                    Else
                        mx = CInt(iniPlot.w)
                    End If
                End If

                If e.Y >= 0 Then
                    If e.Y <= iniPlot.h Then
                        my = e.Y
                    Else
                        my = CInt(iniPlot.h)
                    End If
                End If

                Dim clickRect As Rectangle
                Dim i As Integer = 0
                Dim ii As Integer = 0
                Dim hanteiA, hanteiU, hanteiB As Boolean
                hanteiA = False
                hanteiU = False
                hanteiB = False


                ' i counts rectangles in kukeiDG order and is the LinkG index. Exit For stops at
                ' the first rectangle that holds the point, so where rectangles overlap, the
                ' earlier one wins.
                For Each clickRect In kukeiDG
                    If clickRect.Contains(e.X, e.Y) Then
                        ' A blank filler (GamenBetu 8) is no cell, so a click on it changes nothing.
                        If LinkG(i).GamenBetu = 8 Then Exit Sub
                        SelRectG = clickRect
                        selectNumG = i
                        ' aida2G takes the old aida1G, so the two always hold the last two clicked
                        ' cells for the range mode.
                        aida2G = aida1G
                        aida1G = selectNumG
                        If radHukusu.Checked Or RadHukuRetu.Checked Then
                            clickedd(i) = Not clickedd(i)
                        ElseIf RadAida.Checked Then
                            hanteiA = False
                            hanteiU = False
                            hanteiB = False

                            Call LinkCLR()
                            Select Case LinkG(selectNumG).GamenBetu
                                Case EnumGamen.Men       '選択された画面の種類
                                    If LinkG(selectNumG).GamenBetu = EnumGamen.Men Then hanteiA = True
                                    If LinkG(aida1G).retuBango = LinkG(aida2G).retuBango Then hanteiU = True
                                    If LinkG(aida1G).tateyoko = LinkG(aida2G).tateyoko Then hanteiB = True

                                Case EnumGamen.Tate       '選択された画面の種類
                                    If LinkG(selectNumG).tateyoko = EnumTateyoko.Tate Then hanteiA = True
                                    If LinkG(aida1G).menBango = LinkG(aida2G).menBango Then hanteiU = True
                                    If LinkG(aida1G).tateyoko = EnumTateyoko.Tate And LinkG(aida2G).tateyoko = EnumTateyoko.Tate Then hanteiB = True

                                Case EnumGamen.Horiz       '選択された画面の種類
                                    If LinkG(selectNumG).tateyoko = EnumTateyoko.Yoko Then hanteiA = True
                                    If LinkG(aida1G).menBango = LinkG(aida2G).menBango Then hanteiU = True
                                    If LinkG(aida1G).tateyoko = EnumTateyoko.Yoko And LinkG(aida2G).tateyoko = EnumTateyoko.Yoko Then hanteiB = True
                            End Select

                            If hanteiA And hanteiU And hanteiB Then
                                Dim FF As Integer = Math.Min(aida1G, aida2G)    '最小値
                                Dim JJ As Integer = Math.Max(aida1G, aida2G)    '最大値
                                For ii = FF To JJ
                                    clickedd(ii) = True
                                Next
                            Else
                                clickedd(aida1G) = True
                                clickedd(aida2G) = True
                            End If
                        ElseIf Rad1hon.Checked Or RadHukuHon.Checked Then
                            If Rad1hon.Checked Then LinkCLR()

                            ' A cell with zokuse 0 has no wiring, and the handler leaves without a
                            ' redraw.
                            If LinkG(selectNumG).zokuse <> 0 Then
                                ii = 0
                                Dim clickZa As Boolean = Not clickedd(selectNumG)          'カーソルしたのが配線の何番目か
                                ' Walks backward through middle codes "2" and "7", and from a
                                ' clicked end "3" or "8", until a start-type code or "5" ends the
                                ' run. Code "0" leaves the handler at once, so the redraw at the end
                                ' is skipped.
                                Do                                                            '後ろの探索
                                    Select Case LinkG(selectNumG - ii).zokuse               '選択されたのは本線か？
                                        Case Is = "0"           '配線なし
                                            Exit Sub
                                        Case Is = "1", "4", "5", "6", "9"       '本線 or マルの場合
                                            clickedd(selectNumG - ii) = clickZa
                                            Exit Do
                                        Case Is = "2", "3", "7", "8"
                                            clickedd(selectNumG - ii) = clickZa
                                            ii += 1
                                    End Select
                                Loop
                                ii = 1
                                ' Walks forward the same way from a cell that is not the run's
                                ' end, up to the last link, but here code "0" only stops the walk.
                                ' Code "5" also ends the run on this side, and that end cell is
                                ' still marked.
                                Do Until LinkG(selectNumG).zokuse = 3 Or LinkG(selectNumG).zokuse = 8 Or selectNumG + ii = LinkG.Length  'カッコのときも終了にする。カーソルしたのが配線の何番目か
                                    Select Case LinkG(selectNumG + ii).zokuse               '選択されたのは本線か？
                                        Case Is = "0"           '配線なし
                                            Exit Do
                                        Case Is = "1", "3", "4", "5", "6", "8", "9"            '本線 or マルの場合
                                            clickedd(selectNumG + ii) = clickZa
                                            ii += 1
                                            Exit Do
                                        Case Is = "2", "7"
                                            clickedd(selectNumG + ii) = clickZa
                                            ii += 1
                                    End Select

                                Loop
                            Else
                                Exit Sub
                            End If
                        Else
                            For ii = 0 To LinkG.Length - 1                    'クリック解除
                                clickedd(ii) = False                                     'クリックした。
                            Next
                            clickedd(i) = True
                        End If
                        ' The details are shown first. A cell of type error0 then resets
                        ' selectNumG to 0 and leaves without a redraw.
                        Call ViewtextBox(LinkG(selectNumG))                         'テキストボックスの表示

                        If LinkG(selectNumG).GamenBetu = EnumGamen.error0 Then
                            selectNumG = 0
                            Exit Sub
                        End If
                        Exit For
                    End If
                    i += 1
                Next
                ' The redraw shows the new flags; it also runs when the click hit no rectangle.
                subGrpDraw()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only while one of the two mode checkboxes is checked. idoY is taken as eMemY minus e.Y,
    ''' so dragging up counts as positive.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If (ChkGenten.Checked = False) And (ChkKakusyuku.Checked = False) Then Exit Sub

        Dim idoX As Integer = e.X - eMemX
        Dim idoY As Integer = eMemY - e.Y

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The offset moves by twice the pixel change. The scale moves by an eighth of it, so a
            ' 4-pixel drag turns a scale of 100 into "100.5", and ex becomes 1.005.
            If e.X <> eMemX Then
                If ChkGenten.Checked Then
                    TextIdoX.Text = CInt(TextIdoX.Text) + (idoX * 2)
                ElseIf ChkKakusyuku.Checked Then
                    TextScalX.Text = CInt(TextScalX.Text) + (idoX / (8))
                End If
            End If
            If e.Y <> eMemY Then
                If ChkGenten.Checked Then
                    TextIdoY.Text = CInt(TextIdoY.Text) + (idoY * 2)
                ElseIf ChkKakusyuku.Checked Then
                    TextScalY.Text = CInt(TextScalY.Text) + (idoY / (8))
                End If
            End If
            iniPlot.ex = CType(TextScalX.Text, Single) / 100          'Frmset
            iniPlot.ey = CType(TextScalY.Text, Single) / 100
            Call subGrpDraw()                        'PictureBox1

        End If
        ' The last position is kept on every move, pressed or not, so a drag's first change is
        ' measured from the last hover point.
        eMemX = e.X
        eMemY = e.Y
    End Sub

    ''' <summary>
    ''' Leaving the picture box ends both drag modes, so a later re-entry with the button held does
    ''' not move or scale the picture.
    ''' </summary>
    Private Sub PictureBox1_MouseLeave1(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        ChkGenten.Checked = False
        ChkKakusyuku.Checked = False
    End Sub

    ''' <summary>
    ''' Fills the diagnostic boxes for one link. A layout code with no case here, such as 5, leaves
    ''' the type suffix blank.
    ''' </summary>
    Private Sub ViewtextBox(ByVal LIK As linkMM)
        MretuG = Module2.MapMoji(LIK)
        Dim wk As String = ""


        Select Case mapGL(LIK.menBango).retu(LIK.retuBango).narabiIDA(LIK.cellBango)
            Case "0"c           '配線なし
                wk = " 空白"
            Case "1"c
                wk = " 始端F"
            Case "2"c
                wk = " 中間F"
            Case "3"c
                wk = " 終端F"
            Case "4"c
                wk = " つなぎF"
            Case "6"c           '本線まる
                wk = " 始端H"
            Case "7"c
                wk = " 中間H"
            Case "8"c
                wk = " 終端H"
            Case "9"c           '本線つなぎまる
                wk = " つなぎH"
        End Select

        TextID.Text = MretuG(5) & wk
        TextBar.Text = MretuG(1) & " - " & MretuG(2) & " - " & MretuG(3) & "  " & MretuG(4) & ":" & CStr(selectNumG)
        Textnarabi.Text = mapGL(LIK.menBango).retu(LIK.retuBango).narabiID & "   narabisu" & CStr(mapGL(LIK.menBango).retu(LIK.retuBango).narabiSu)
        Textnarabi2.Text = mapGL(LIK.menBango).retu(LIK.retuBango).narabiIDA(LIK.cellBango) & " - " & CStr(LIK.menBango)
        TextNoB.Text = Join(mapGL(LIK.menBango).retu(LIK.retuBango).narabiIDVol, "-")
        TextNoA.Text = Join(mapGL(LIK.menBango).retu(LIK.retuBango).narabiIDVol2, "-")
        TextMapGL.Text = "men: " & CStr(mapGL(0).ichiMene) & " tate: " & CStr(mapGL(0).ichiTateNum) & " yoko: " & CStr(mapGL(0).ichiYokoNum) & "  toshi: " & CStr(mapGL(0).ichiToshiNum) &
                                " --toshi-" & CStr(mapGL(LIK.menBango).ichiToshiNum) & " men- " & CStr(mapGL(LIK.menBango).ichiMene) & "  tate- " & CStr(mapGL(LIK.menBango).ichiTateNum) & " yoko- " & CStr(mapGL(LIK.menBango).ichiYokoNum)

        ' LinkG(selectNumG) is the same link the click handler passes in as LIK.
        If LinkG(selectNumG).zokuse = 0 Then '配線なし
            TextGaku.Text = ""
        Else
            ' The line total comes from get1Hon. Format "0#" pads to two digits, so 5 shows as
            ' "05", and "#,###" shows 12345 as "12,345" and 0 as an empty string. The combos get
            ' the current extensions, which nobiSet later writes back.
            onePPGL = Module2.get1Hon(mapGL(LIK.menBango), LIK.retuBango, LIK.cellBango, zentaiGL, Module2.kihonSqG)
            TextGaku.Text = "　" & onePPGL.yobiStr & (onePPGL.MasuSu + 1).ToString & "(" & onePPGL.TNobi.ToString("0# ") & "," & onePPGL.ENobi.ToString("0#") & ")   " &
                   onePPGL.nagasaKei.ToString & "mm 　" & onePPGL.Gaku.ToString("#,###") & "円"
            ComBShi.Text = onePPGL.TNobi.ToString
            ComBSyu.Text = onePPGL.ENobi.ToString
        End If

    End Sub

    ''' <summary>
    ''' The two drag modes exclude each other. Leaving move mode shows the current offsets from
    ''' iniPlot in the position boxes.
    ''' </summary>
    Private Sub ChkGenten_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGenten.CheckedChanged
        If ChkGenten.Checked Then
            ChkGenten.ForeColor = Color.Blue
            ChkGenten.Text = "移動中"
            ChkKakusyuku.Checked = False
        Else
            ChkGenten.ForeColor = Color.Black
            ChkGenten.Text = "全体移動"
            TextPosX.Text = CStr(iniPlot.ofsX)
            TextPosY.Text = CStr(iniPlot.ofsY)
        End If
    End Sub

    ''' <summary>
    ''' The four nudge buttons change an offset box by 1 and do not redraw here.
    ''' </summary>
    Private Sub ButIdoXM_Click(sender As Object, e As EventArgs) Handles ButIdoXM.Click
        TextIdoX.Text = CInt(TextIdoX.Text) - 1
    End Sub

    Private Sub ButIdoXP_Click(sender As Object, e As EventArgs) Handles ButIdoXP.Click
        TextIdoX.Text = CInt(TextIdoX.Text) + 1
    End Sub

    Private Sub ButIdoYM_Click(sender As Object, e As EventArgs) Handles ButIdoYM.Click
        TextIdoY.Text = CInt(TextIdoY.Text) - 1
    End Sub

    Private Sub ButIdoYP_Click(sender As Object, e As EventArgs) Handles ButIdoYP.Click
        TextIdoY.Text = CInt(TextIdoY.Text) + 1
    End Sub

    ''' <summary>
    ''' Lowers both scale boxes by 10 and redraws when a job is loaded.
    ''' </summary>
    Private Sub ScaleBM_Click(sender As Object, e As EventArgs)
        If defsGL.jobOK Then
            TextScalX.Text = CInt(TextScalX.Text) - 10
            TextScalY.Text = CInt(TextScalY.Text) - 10
            Call subGrpDraw()                        'PictureBox1
        End If
    End Sub
End Class
