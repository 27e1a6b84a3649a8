' Draws the detail picture, made of scaled frame rectangles and a right-aligned column of size and
' click-position text, and edits the face map used to build it. The map is an array of mapM faces
' whose entries from index 1 up hold retu rows; each row keeps a narabiIDA character array with
' per-slot Tnobi, Enobi, narabiIDVol and narabiIDVol2 values, and narabiID is rebuilt from
' narabiIDA after changes. LinkG ties each drawn item to a face, row and cell, and the global
' selectNumG picks the selected item for position readouts and copies. subDrawStrs leaves the
' current click position in MemPoint, so the next call can show the difference between two clicks.
' Face insertion and removal work on odd/even face pairs and write the new face count and depth
' totals into the zentaiM record.
Partial Public Class Frmdtl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the kukei rectangles converted to picture coordinates and draws them on drw.drawS.
    ''' LinkG, clickedd and clickZaii are indexed with the same i as kukei, so each must have at
    ''' least kukei.Length entries.
    ''' </summary>
    Friend Function subDrawRect(ByRef kukei() As Rectangle,
                      ByRef drw As Module2.DrawSetM,
                       ByRef PB1 As Module2.pictSet) As Rectangle()
        Dim pn As Pen = New Pen(Color.Yellow, 1)
        Dim stfont As Font = New Font("MS UI Gothic", 10)
        Dim F As Brush ' フレーム内の色
        ' An empty kukei gives an upper bound of -1, which makes a zero-length array, so no loop
        ' runs and an empty array is returned.
        Dim drawPoint As Rectangle() = New Rectangle(kukei.Length - 1) {}
        Dim zure As Point
        Dim i As Int32
        For i = 0 To kukei.Length - 1
            With drawPoint(i)
                ' zure is never assigned and stays (0,0), so each corner is only shifted by the
                ' genten origin and then mapped by subPlX/subPlY. Width and height are scaled
                ' separately by ex and ey.
                .X = Module2.subPlX(kukei(i).X + zure.X + PB1.genten.X, PB1)
                .Y = Module2.subPlY(kukei(i).Y + zure.Y + PB1.genten.Y, PB1)
                .Width = kukei(i).Width * PB1.ex
                .Height = kukei(i).Height * PB1.ey
            End With
        Next

        ' In print mode only items with zokuse > 0 are outlined, in black, with no fill and no
        ' selection colours.
        If drw.prtDraw Then
            F = Brushes.WhiteSmoke
            pn.Color = Color.Black
            For i = 0 To kukei.Length - 1
                If LinkG(i).zokuse > 0 Then
                    drw.drawS.DrawRectangle(pn, drawPoint(i))
                End If
            Next
        Else

            ' First screen pass: items with zokuse > 0 are filled, in pink when clickedd marks
            ' them, and then outlined in their own line colour.
            For i = 0 To kukei.Length - 1       ' フレーム内の色変更
                If LinkG(i).zokuse > 0 Then
                    If clickedd(i) = True Then
                        F = Brushes.Pink
                    Else
                        F = LinkG(i).filColor
                    End If
                    pn.Color = LinkG(i).lineColor
                    drw.drawS.FillRectangle(F, drawPoint(i))
                    drw.drawS.DrawRectangle(pn, drawPoint(i))
                End If
            Next

            ' Second pass over the same items redraws only the outlines, so a magenta clickZaii
            ' border is drawn after all fills and cannot be covered by a neighbouring fill.
            For i = 0 To kukei.Length - 1     'ベース枠色
                If LinkG(i).zokuse > 0 Then
                    If clickZaii(i) Then
                        pn.Color = Color.Magenta
                    Else
                        pn.Color = LinkG(i).lineColor
                    End If
                    drw.drawS.DrawRectangle(pn, drawPoint(i))
                End If
            Next

            ' Items with zokuse = 0 are drawn last, so their fill and outline sit on top of
            ' everything drawn above.
            For i = 0 To kukei.Length - 1     ' ただの移動
                If LinkG(i).zokuse = 0 Then
                    If clickedd(i) = True Then
                        F = Brushes.Pink
                    Else
                        F = LinkG(i).filColor
                    End If
                    pn.Color = LinkG(i).lineColor
                    drw.drawS.FillRectangle(F, drawPoint(i))
                    drw.drawS.DrawRectangle(pn, drawPoint(i))
                End If
            Next

        End If

        pn.Dispose() : stfont.Dispose()
        Return drawPoint
    End Function
    ''' <summary>
    ''' Lays out entries 0 to 21 of drwStr as label and value pairs and then draws them. Labels sit
    ''' 140 px from the right edge of PictureBox1, values 120 px from it, and rows step down by 15
    ''' px.
    ''' </summary>
    Friend Sub subDrawStrs(ByRef drw As Module2.DrawSetM,
                       ByRef PB1 As Module2.pictSet)
        Dim pn As Pen = New Pen(Color.Yellow, 1)
        Dim stfont As Font = New Font("MS UI Gothic", 10)
        Dim B As Brush
        Dim F As Brush  ' フレーム内の色
        Dim i As Integer
        Dim drwStr() As DStrM = New DStrM(22) {}
        Dim kuriNow As Point
        B = Brushes.Black
        F = Brushes.Blue
        ' kuriNow is (0,0) when selectNumG is past the end of LinkG, because subClickZahyo returns
        ' the default Point in that case.
        kuriNow = subClickZahyo(LinkG, defsGL) '選択してある位置を得る

        With drwStr(0)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 20
            .strin = "全体寸法　"
            .brs = B
        End With
        With drwStr(1)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 35
            .strin = " 巾:      mm "
            .brs = B
        End With
        With drwStr(2)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 50
            .strin = zentaiGL.sunpoYokoSize.ToString
            .brs = F
        End With
        With drwStr(3)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 65
            .strin = " 全体高さ: mm "
            .brs = B
        End With
        With drwStr(4)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 80
            .strin = zentaiGL.sunpoTateSize.ToString
            .brs = F
        End With
        With drwStr(5)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 95
            .strin = " 奥行き: mm "
            .brs = B
        End With
        With drwStr(6)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 110
            .strin = zentaiGL.sunpoOkuSize.ToString
            .brs = F
        End With
        With drwStr(7)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 140
            .strin = "クリック位置　"
            .brs = B
        End With
        With drwStr(8)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 155
            .strin = " 高さ位置下端 mm"
            .brs = B
        End With
        With drwStr(9)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 170
            .strin = kuriNow.Y.ToString
            .brs = F
        End With
        With drwStr(10)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 185
            .strin = " 横位置左から左端 mm "
            .brs = B
        End With
        With drwStr(11)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 200
            .strin = kuriNow.X.ToString
            .brs = F
        End With
        With drwStr(12)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 215
            .strin = " 奥位置から mm "
            .brs = B
        End With
        With drwStr(13)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 230
            ' The depth value is the TextMen count times the per-face depth used in subMenZoka.
            ' For example, TextMen "3", RzaiHaba 30 and RkudeHukasa 5 give 3 * (60 - 20) = 120.
            ' CInt throws if TextMen does not hold a number.
            .strin = (CInt(TextMen.Text) * (defsGL.RzaiHaba * 2 -
                defsGL.RkudeHukasa * 4)).ToString
            .brs = F
        End With
        'kukan
        With drwStr(14)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 255
            .strin = "クリック間　差分　"
            .brs = B
        End With
        With drwStr(15)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 270
            .strin = " 高さ差分下端   mm"
            .brs = B
        End With
        With drwStr(16)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 285
            ' MemPoint still holds the position saved at the end of the previous call, so this
            ' shows the distance between the last two clicks.
            .strin = Math.Abs(MemPoint.Y - kuriNow.Y).ToString
            .brs = F
        End With
        With drwStr(17)
            .ichi.X = PictureBox1.Width - 140
            .ichi.Y = 300
            .strin = " 横位置差分左端 mm "
            .brs = B
        End With
        With drwStr(18)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 315
            .strin = Math.Abs(MemPoint.X - kuriNow.X).ToString
            .brs = F
        End With
        With drwStr(19)
            .ichi.X = PictureBox1.Width - 120
            .ichi.Y = 350
            .strin = Now.ToShortDateString & " " & Now.ToShortTimeString
            .brs = F
        End With
        If comentGL.Length < 1 Then comentGL = ""
        With drwStr(20)
            ' Moves the comment left by about 12 px per character so it ends near the right edge.
            ' With width 800 and a 5-character comment it starts at 800 - 60 - 40 = 700.
            .ichi.X = PictureBox1.Width - comentGL.Length * 12 - 40
            .ichi.Y = PictureBox1.Height - 20
            .strin = comentGL
            .brs = F
        End With
        With drwStr(21)
            .ichi.X = PictureBox1.Width - 400
            .ichi.Y = 10
            .strin = "選択モード：" & modoCHR
            .brs = Brushes.Magenta
        End With

        stfont.Dispose()
        stfont = New Font("MS UI Gothic", 10)

        ' Only entries 0 to 21 are drawn.
        For i = 0 To 21
            drw.drawS.DrawString(drwStr(i).strin,
                      stfont, drwStr(i).brs, drwStr(i).ichi.X, drwStr(i).ichi.Y)
        Next
        pn.Dispose() : stfont.Dispose()

        ' Saving the position here is what lets the difference rows of the next call compare
        ' against this click.
        MemPoint = kuriNow
        Labcontext.Text = modoCHR + "選択しています。　挿入、削除のボタンを押してください。"
    End Sub

    ''' <summary>
    ''' Turns the selected LinkG entry into a position in the drawing's units. When selectNumG is
    ''' past the end of LLink, nothing is assigned and the function returns Point (0,0).
    ''' </summary>
    Private Function subClickZahyo(ByVal LLink() As linkMM, ByVal kihon As defsM) As Point
        Dim tateyoko As Byte
        Dim retuN As Int32
        Dim cellN As Int32
        Dim ichiX As Int32
        Dim ichiY As Int32
        Dim kuri As Point
        If selectNumG <= LLink.Length - 1 Then
            tateyoko = LLink(selectNumG).tateyoko
            cellN = LLink(selectNumG).cellBango
            retuN = LLink(selectNumG).retuBango
            ' For Yoko the cell number becomes X and the row number less one becomes Y. For the
            ' other orientation the two are swapped.
            If tateyoko = EnumTateyoko.Yoko Then
                ichiX = cellN
                ichiY = retuN - 1
            Else
                ichiX = retuN - 1
                ichiY = cellN
            End If
            ' Grid position times the cell pitch. With pitch RcellHaba + RkudeHaba = 50, cell 3
            ' and row 2 in a tateyoko 1 row give (50, 150).
            kuri.X = ichiX * (kihon.RcellHaba + kihon.RkudeHaba)
            kuri.Y = ichiY * (kihon.RcellHaba + kihon.RkudeHaba)
            subClickZahyo = kuri
        End If
    End Function

    ''' <summary>
    ''' Reads the TextMen and TextRetu numbers, which throw on non-numeric text in the implicit
    ''' conversion. It runs subSelect, then refines that result with subSelTate, and then redraws
    ''' through subGrpDraw.
    ''' </summary>
    Private Sub orderSet(ByVal StNum As Int32, ByVal EnNum As Int32)
        Dim intTate As Int32 = TextMen.Text
        Dim intYoko As Int32 = TextRetu.Text
        Dim selNumNow As Int32 = 0
        ' The result of subSelect is passed into subSelTate as drawrectG, so the two calls must
        ' stay in this order.
        drawrectG = (subSelect(mapGL, kihonSqG, LinkG, intTate, selNumNow, SelHorizGL, SelTateGL))
        drawrectG = (subSelTate(mapGL, kihonSqG, LinkG, intTate, intYoko, drawrectG, selNumNow, SelHorizGL))
        Call subGrpDraw()
    End Sub

#Region "列操作"

    ''' <summary>
    ''' Blanks every slot of the row. Each narabiIDA char and each narabiIDVol entry becomes "0",
    ''' and each stretch value becomes 0. narabiID is then rebuilt from the chars, so the string
    ''' keeps its length but holds only zeros.
    ''' </summary>
    Friend Function RetuSakujo(ByVal retuOn As retuM, ByVal selnum As Int32) As retuM
        Dim i As Int32
        For i = 0 To retuOn.narabiLength - 1
            retuOn.narabiIDA(i) = "0"
            retuOn.Tnobi(i) = 0
            retuOn.Enobi(i) = 0
            retuOn.narabiIDVol(i) = "0"
        Next i
        retuOn.narabiID = New String(retuOn.narabiIDA)

        Return retuOn
    End Function

    ''' <summary>
    ''' Rebuilds the row pattern as "1", then narabiSu - 2 twos, then "3". For example, narabiSu 5
    ''' gives "12223", and narabiSu 2 gives "13". A narabiSu below 2 makes PadLeft throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend Function RetuReset(ByVal retuOn As retuM,
                              ByVal selnum As Int32) As retuM
        Dim i As Int32
        retuOn.narabiID = ""
        retuOn.narabiID = retuOn.narabiID.PadLeft(retuOn.narabiSu - 2, "2"c)
        retuOn.narabiID = "1" + retuOn.narabiID + "3"
        retuOn.narabiIDA = retuOn.narabiID.ToCharArray
        retuOn.narabiLength = retuOn.narabiIDA.Length
        ' End slots get RtanNobi as their volume and inner slots get RcellHaba. The loop writes
        ' narabiSu entries, so the arrays must already be at least that long.
        For i = 0 To retuOn.narabiSu - 1
            If i = 0 Or i = retuOn.narabiSu - 1 Then
                retuOn.Tnobi(i) = defsGL.RtanNobi
                retuOn.Enobi(i) = defsGL.RtanNobi
                retuOn.narabiIDVol(i) = defsGL.RtanNobi
            Else
                retuOn.Tnobi(i) = 0
                retuOn.Enobi(i) = 0
                retuOn.narabiIDVol(i) = defsGL.RcellHaba
            End If

        Next

        ' ReDim without Preserve replaces Tnobi and Enobi with zero-filled arrays of narabiLength
        ' entries. After this, only the first Tnobi and the last Enobi set below are non-zero.
        ReDim retuOn.narabiRecta(retuOn.narabiLength - 1)
        ReDim retuOn.Enobi(retuOn.narabiLength - 1)
        ReDim retuOn.Tnobi(retuOn.narabiLength - 1)
        retuOn.Tnobi(0) = defsGL.RtanNobi
        retuOn.Enobi(retuOn.Enobi.Length - 1) = defsGL.RtanNobi
        Return retuOn

    End Function
    ''' <summary>
    ''' Copies the selected cell and its left and right neighbours from face menB to the same row of
    ''' every later face with the same tateyoko. It returns the mapOn array, whose rows it changed
    ''' in place.
    ''' </summary>
    Friend Function cellCopy(ByVal mapOn() As mapM, ByVal linkOn() As linkMM,
                             ByVal selNum As Int32)
        Dim menB As Int32 = linkOn(selNum).menBango
        Dim menL As Int32 = mapOn.Length - 1
        Dim retuB As Int32 = linkOn(selNum).retuBango
        Dim cellB As Int32 = linkOn(selNum).cellBango
        Dim tateyoko As Int32 = linkOn(selNum).tateyoko
        Dim i As Int32
        For i = menB + 1 To menL
            If mapOn(i).tateyoko = tateyoko Then
                ' The neighbour copies are skipped at the row ends. The left copy is skipped for
                ' cell 0, and the right copy is skipped when cellB + 1 is past the target row's
                ' narabiLength.
                If cellB - 1 >= 0 Then
                    mapOn(i).retu(retuB).narabiIDA(cellB - 1) = mapOn(menB).retu(retuB).narabiIDA(cellB - 1)
                    mapOn(i).retu(retuB).Enobi(cellB - 1) = mapOn(menB).retu(retuB).Enobi(cellB - 1)
                    mapOn(i).retu(retuB).Tnobi(cellB - 1) = mapOn(menB).retu(retuB).Tnobi(cellB - 1)
                    mapOn(i).retu(retuB).narabiIDVol(cellB - 1) = mapOn(menB).retu(retuB).narabiIDVol(cellB - 1).clone
                    mapOn(i).retu(retuB).narabiIDVol2(cellB - 1) = mapOn(menB).retu(retuB).narabiIDVol2(cellB - 1).clone
                End If

                mapOn(i).retu(retuB).narabiIDA(cellB) = mapOn(menB).retu(retuB).narabiIDA(cellB)
                mapOn(i).retu(retuB).Tnobi(cellB) = mapOn(menB).retu(retuB).Tnobi(cellB)
                mapOn(i).retu(retuB).Enobi(cellB) = mapOn(menB).retu(retuB).Enobi(cellB)
                mapOn(i).retu(retuB).narabiIDVol(cellB) = mapOn(menB).retu(retuB).narabiIDVol(cellB).clone
                mapOn(i).retu(retuB).narabiIDVol2(cellB) = mapOn(menB).retu(retuB).narabiIDVol2(cellB).clone

                If cellB + 1 <= mapOn(i).retu(retuB).narabiLength - 1 Then
                    mapOn(i).retu(retuB).narabiIDA(cellB + 1) = mapOn(menB).retu(retuB).narabiIDA(cellB + 1)
                    mapOn(i).retu(retuB).Tnobi(cellB + 1) = mapOn(menB).retu(retuB).Tnobi(cellB + 1)
                    mapOn(i).retu(retuB).Enobi(cellB + 1) = mapOn(menB).retu(retuB).Enobi(cellB + 1)
                    mapOn(i).retu(retuB).narabiIDVol(cellB + 1) = mapOn(menB).retu(retuB).narabiIDVol(cellB + 1).clone
                    mapOn(i).retu(retuB).narabiIDVol2(cellB + 1) = mapOn(menB).retu(retuB).narabiIDVol2(cellB + 1).clone

                End If

                ' narabiID is rebuilt from the updated chars so the string and the char array stay
                ' in step.
                mapOn(i).retu(retuB).narabiID = New String(mapOn(i).retu(retuB).narabiIDA)
            End If
        Next
        Return mapOn
    End Function
    ''' <summary>
    ''' Replaces the whole selected row in every later face with the same tateyoko, using cloned
    ''' arrays, so later edits to the source face do not reach the copies.
    ''' </summary>
    Friend Function retuCopy(ByVal mapOn() As mapM, ByVal linkOn() As linkMM,
                             ByVal selNum As Int32)
        Dim menB As Int32 = linkOn(selNum).menBango
        Dim menL As Int32 = mapOn.Length - 1
        Dim retuB As Int32 = linkOn(selNum).retuBango
        Dim tateyoko As Int32 = linkOn(selNum).tateyoko
        Dim i As Int32
        For i = menB + 1 To menL
            If mapOn(i).tateyoko = tateyoko Then
                mapOn(i).retu(retuB).narabiIDA = mapOn(menB).retu(retuB).narabiIDA.Clone
                mapOn(i).retu(retuB).narabiID = mapOn(menB).retu(retuB).narabiID.Clone
                mapOn(i).retu(retuB).Tnobi = mapOn(menB).retu(retuB).Tnobi.Clone
                mapOn(i).retu(retuB).Enobi = mapOn(menB).retu(retuB).Enobi.Clone
                mapOn(i).retu(retuB).narabiIDVol = mapOn(menB).retu(retuB).narabiIDVol.Clone
                mapOn(i).retu(retuB).narabiIDVol2 = mapOn(menB).retu(retuB).narabiIDVol2.Clone
                ' This rebuild overwrites the narabiID clone made above with a string built from
                ' the cloned chars.
                mapOn(i).retu(retuB).narabiID = New String(mapOn(i).retu(retuB).narabiIDA)
            End If
        Next
        Return mapOn
    End Function
#End Region '列操作 <======

    ''' <summary>
    ''' Copies a face pair's rows to every later face up to mapOn(0).ichiToshiNum. Faces with the
    ''' same tateyoko as face menB take its rows, and the others take the rows of face menB + 1. Row
    ''' 0 is left untouched.
    ''' </summary>
    Friend Function menCopy(ByVal mapOn() As mapM,
                            ByVal linkOn() As linkMM, ByVal selNum As Int32) As mapM()
        Dim menB As Int32 = linkOn(selNum).menBango
        Dim menLTT As Int32 = mapOn(0).ichiToshiNum
        Dim r As Int32

        ' An even face number is moved down to the odd member of its pair. For example, face 4
        ' becomes 3, so faces 3 and 4 are the sources.
        If menB Mod 2 = 0 Then menB = menB - 1

        Dim retu() As retuM = mapOn(menB).retu
        Dim retu2() As retuM = mapOn(menB + 1).retu

        Dim tateyoko As Int32 = mapOn(menB).tateyoko
        For c = menB + 1 To menLTT
            If mapOn(c).tateyoko = tateyoko Then
                For r = 1 To mapOn(c).retu.Length - 1
                    mapOn(c).retu(r).narabiIDA = retu(r).narabiIDA.Clone
                    mapOn(c).retu(r).narabiID = retu(r).narabiID.Clone
                    mapOn(c).retu(r).Tnobi = retu(r).Tnobi.Clone
                    mapOn(c).retu(r).Enobi = retu(r).Enobi.Clone
                    mapOn(c).retu(r).narabiIDVol = retu(r).narabiIDVol.Clone
                    mapOn(c).retu(r).narabiIDVol2 = retu(r).narabiIDVol2.Clone
                Next
            Else
                For r = 1 To mapOn(c).retu.Length - 1
                    mapOn(c).retu(r).narabiIDA = retu2(r).narabiIDA.Clone
                    mapOn(c).retu(r).narabiID = retu2(r).narabiID.Clone
                    mapOn(c).retu(r).Tnobi = retu2(r).Tnobi.Clone
                    mapOn(c).retu(r).Enobi = retu2(r).Enobi.Clone
                    mapOn(c).retu(r).narabiIDVol = retu2(r).narabiIDVol.Clone
                    mapOn(c).retu(r).narabiIDVol2 = retu2(r).narabiIDVol2.Clone
                Next

            End If
        Next
        ' Clone gives a new outer array, but its elements are the same objects that were changed
        ' in place above.
        Return mapOn.Clone
    End Function

    ''' <summary>
    ''' Builds mapNew with two more entries than mapOn by inserting copies of the selected face pair
    ''' right after that pair. Every face is then renumbered and the depth totals in Zentaii are
    ''' recomputed.
    ''' </summary>
    Friend Sub subMenZoka(ByVal mapOn() As mapM, ByVal linkOn() As linkMM,
                             ByVal selNum As Int32, ByVal kekka As Int32, ByRef Zentaii As zentaiM,
                             ByRef mapNew() As mapM)
        Dim menB As Int32 = linkOn(selNum).menBango
        Dim pnA As Int32 = 0
        Dim pnANew As Int32 = 1
        ReDim mapNew(mapOn.Length + 1)
        If menB Mod 2 = 0 Then menB = menB - 1
        '
        Dim MapK = New mapM
        Dim MapK2 As New mapM
        '==========
        ' コピー
#Region "copyset"
        ' The pair is copied before the loop, so the inserted faces come from the original faces
        ' and not from entries already written to mapNew.
        mapsCopy(MapK, mapOn(menB))
        mapsCopy(MapK2, mapOn(menB + 1))
#End Region
        For pnA = 1 To mapOn(0).ichiToshiNum
            mapsCopy(mapNew(pnANew), mapOn(pnA))
            mapNew(pnANew).ichiMene = pnANew

            mapNew(pnANew).MasuSu = mapNew.Length - 1
            mapNew(pnANew).ichiToshiNum = pnANew
            mapNew(pnANew).narabiiSu = mapNew(pnANew).retu(1).narabiSu
            ' Example: with 5 faces and face 2 selected, menB is 1. The new order is 1, 2, copy of
            ' 1, copy of 2, 3, 4, 5, which gives 7 faces.
            If pnA = menB + 1 Then
                pnANew = pnANew + 1
                mapsCopy(mapNew(pnANew), MapK)
                mapNew(pnANew).ichiMene = pnANew
                mapNew(pnANew).MasuSu = mapNew.Length - 1
                mapNew(pnANew).ichiToshiNum = pnANew
                mapNew(pnANew).narabiiSu = mapNew(pnANew).retu(1).narabiSu

                pnANew = pnANew + 1
                mapsCopy(mapNew(pnANew), MapK2)
                mapNew(pnANew).MasuSu = mapNew.Length - 1
                mapNew(pnANew).ichiToshiNum = pnANew
                mapNew(pnANew).ichiMene = pnANew
                mapNew(pnANew).narabiiSu = mapNew(pnANew).retu(1).narabiSu
            End If
            pnANew = pnANew + 1
        Next
        mapNew(0).ichiToshiNum = pnANew - 1
        mapNew(0).ichiMene = pnANew - 1
        ' Faces come in pairs after the first, so 7 faces give sunpoOkuSu = (7 - 1) / 2 = 3. Depth
        ' is then that count times RzaiHaba * 2 - RkudeHukasa * 4.
        Zentaii.sizeMenSu = pnANew - 1
        Zentaii.sunpoOkuSu = (Zentaii.sizeMenSu - 1) / 2
        Zentaii.sunpoOkuSize = Zentaii.sunpoOkuSu * (defsGL.RzaiHaba * 2 -
                   defsGL.RkudeHukasa * 4)
    End Sub
    ''' <summary>
    ''' Builds mapnew with two fewer entries than mapOn by leaving out the selected pair, renumbers
    ''' the faces, and recomputes the totals in zentaii.
    ''' </summary>
    Friend Sub subMenGenSyo(ByVal mapOn() As mapM, ByVal linkOn() As linkMM,
                            ByVal selNum As Int32, ByVal kekka As Int32,
                            ByRef zentaii As zentaiM, ByRef mapnew() As mapM)
        Dim menB As Int32 = linkOn(selNum).menBango
        Dim snum As Int32 = 0
        Dim mapNumNow As Int32 = 1
        ReDim mapnew(mapOn.Length - 3)
        If menB Mod 2 = 0 Then menB = menB - 1
        '
        Dim menLLL As Int32 = mapOn(0).ichiToshiNum
        For snum = 1 To menLLL
            mapsCopy(mapnew(mapNumNow), mapOn(snum))
            mapnew(mapNumNow).MasuSu = mapnew.Length - 1
            mapnew(mapNumNow).ichiMene = mapNumNow
            mapnew(mapNumNow).ichiToshiNum = mapNumNow
            mapnew(mapNumNow).narabiiSu = mapnew(mapNumNow).retu(1).narabiSu
            ' When snum is menB or menB + 1, the counter is stepped back, so the next face
            ' overwrites that slot. Example: with 7 faces and menB 3, faces 3, 4 and 5 all land in
            ' slot 3, faces 6 and 7 become 4 and 5, and the count ends at 5.
            mapNumNow = mapNumNow + 1
            If snum = menB _
                Or snum = menB + 1 Then
                mapNumNow = mapNumNow - 1
            End If
        Next
        mapnew(0).ichiToshiNum = mapNumNow - 1
        mapnew(0).ichiMene = mapNumNow - 1
        zentaii.sizeMenSu = mapNumNow - 1
        zentaii.sunpoOkuSu = (zentaii.sizeMenSu - 1) / 2
        zentaii.sunpoOkuSize = zentaii.sunpoOkuSu * (defsGL.RzaiHaba * 2 -
                   defsGL.RkudeHukasa * 4)
    End Sub

    ''' <summary>
    ''' Shows the FormKiku dialog modally with msgg as its label text, returns the DialogResult as
    ''' an Int32, and disposes the dialog afterwards.
    ''' </summary>
    Friend Function subKikuZogen(ByVal msgg As String) As Int32
        Dim F2 As FormKiku = New FormKiku
        With F2
            .Owner = Me
            .StartPosition = FormStartPosition.CenterParent
            .Location = Location
            .LabKiku.Text = msgg
        End With
        subKikuZogen = F2.ShowDialog()
        F2.Dispose()
    End Function

    ''' <summary>
    ''' Stores the TextMen, TextRetu and TextHoriz values in the global selection fields and then
    ''' shows the FGrid window in mode 1 with Panel1 hidden.
    ''' </summary>
    Friend Sub tonext2(ByRef zentaiL As zentaiM, ByRef mapL() As mapM)
        SelMenGL = TextMen.Text
        SelTateGL = TextRetu.Text
        SelHorizGL = TextHoriz.Text
        ' A new FGrid is created when none exists or the current one is hidden, which includes a
        ' grid that has been closed. A visible grid is kept and shown again.
        If FGrd Is Nothing Then FGrd = New FGrid
        If FGrd.Visible = False Then FGrd = New FGrid
        With FGrd
            .Owner = Me
            .intMode = 1
            .Panel1.Visible = False
            .Size = New Size(427, 320)
            .StartPosition = FormStartPosition.CenterParent

        End With
        If FGrd.Visible = False Then
            FGrd.Show()
        Else
            FGrd.Show()
        End If
    End Sub
    ''' <summary>
    ''' Asks the grid window to run clkSyukei, but only when the grid exists and is visible.
    ''' </summary>
    Private Sub chgSyukei(ByVal mapL() As mapM)

        If IsNothing(FGrd) = False Then
            If FGrd.Visible Then FGrd.clkSyukei()
        End If

    End Sub

End Class
