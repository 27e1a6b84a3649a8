' Reads each cell of a grid of faces and rows as a digit character, lays the cells out as
' rectangles for three views, and cuts rows into priced pieces. set1stMap fills the rows with
' digit strings and calls subsetNobi, which reads kihonSqG by digit, so subKihonKukei must fill
' kihonSqG first. subSelect resets the shared link and colour buffers and starts the running index
' j at 0; subSelTate and subSelHoriz append at j, and subSelHoriz trims drawRect, rectColorG and
' LinkG to j entries. subGetHiroi cuts rows into pieces, subGetGaku prices them, and subSyukei
' merges pieces with equal nagasaKey and sorts them.
Imports System.Drawing
Imports CallaRix.Module1
Module Module2

    Public Structure DStrM
        Dim swOn As Boolean
        Dim brs As Brush
        Dim strin As String
        Dim ichi As Point
        Dim shift As Integer
    End Structure
    Public Structure DrawSetM
        Dim drawS As Graphics
        Dim myp As Pen
        Dim myf As Font
        Dim GL As Point
        Dim brs As Brush
        Dim backCol As Color
        Dim lineCol1 As Color
        Dim lineCol2 As Color
        Dim lineCol3 As Color
        Dim prtDraw As Boolean
        Dim Spoint As Point
        Dim Epoint As Point
        Dim DStrs As String
    End Structure
    Public Structure MtrixM
        Dim menBan As Integer
        Dim Tateyoko As Byte
        Dim Swch As Boolean
        Dim cellChr As Char
        Dim CellX As Integer
        Dim CellY As Integer
        Dim CellZ As Integer
        Dim flg As Integer
        Dim comme As String
    End Structure
    ''' <summary>
    ''' One template per cell digit, kept at the index equal to that digit by subKihonKukei. The
    ''' layout functions size each rectangle from rectReal and shift it by kitenV or kitenH.
    ''' subsetNobi copies Tnobi and Enobi into the row lengths. Hanwari, lineColor and fillColor are
    ''' copied into every linkMM built for a cell of that digit.
    ''' </summary>
    Public Structure drawSQM
        Dim sTmemo As String
        Dim toshi As Integer
        Dim zNagasa As Single
        Dim zAtusa As Single
        Dim zHaba As Single
        Dim knum As Integer
        Dim syubetu As Integer
        Dim kitenV As Integer
        Dim kitenH As Integer
        ''' <summary>
        ''' Width and Height give the drawn cell size; Tate layouts swap them and widen the thinner
        ''' side by 1.3 or 1.5, and subSelTate and subSelHoriz also add its X or Y as an offset.
        ''' </summary>
        Dim rectReal As Rectangle
        Dim rectDraw As Rectangle
        Dim liness As Byte
        Dim dotliness As Byte
        Dim fillColor As Brush
        Dim lineColor As Color

        Dim gaku As Single
        Dim gakuKei As Integer
        ''' <summary>
        ''' Default length that subsetNobi stores for a cell of this digit; Enobi is stored as well,
        ''' into narabiIDVol2, only for digits 4 and 9.
        ''' </summary>
        Dim Tnobi As Single
        Dim Enobi As Single
        Dim Hanwari As Integer
        Dim zaiFlg As String
        Dim DrawRetio As Single
        Dim rectReal2 As Rectangle
        Dim rectDraw2 As Rectangle
    End Structure
    ''' <summary>
    ''' One record per rectangle that the layout functions produce, written at the same index, so
    ''' the rectangle at index k and linkL(k) describe the same cell; ToshiNum repeats that index,
    ''' GamenBetu tells which layout wrote it, and ZaiBango groups the cells of one piece.
    ''' </summary>
    Public Structure linkMM
        Dim ToshiNum As Integer
        Dim FLG As Integer
        Dim menBango As Integer
        Dim masuSu As Integer
        Dim retuBango As Integer
        Dim cellBango As Integer
        Dim GamenBetu As Integer
        Dim strr As String
        Dim tateyoko As Byte
        Dim zokuse As Integer
        Dim hanwari As Integer
        Dim filColor As Brush
        Dim lineColor As Color
        Dim ZaiBango As Integer

    End Structure
    ''' <summary>
    ''' Values of linkMM.GamenBetu: 0 none, 1 the faces' plan view (subSelect), 2 the vertical
    ''' section (subSelTate), 3 the horizontal section (subSelHoriz).
    ''' </summary>
    Public Enum EnumGamen
        error0 = 0
        Men = 1
        Tate = 2
        Horiz = 3
    End Enum
    ''' <summary>
    ''' Values of tateyoko: 1 縦, 2 横.
    ''' </summary>
    Public Enum EnumTateyoko
        Tate = 1
        Yoko = 2
    End Enum
    ''' <summary>
    ''' Scale and offset set read by subPLT, subPlX, subPlY, subGetX, subGetY and subPLR; those
    ''' functions multiply data values by ex or ey, add ofsX or subtract ofsY, and subtract the
    ''' scaled Y from h, so picture Y grows downward while data Y grows upward.
    ''' </summary>
    Public Structure pictSet
        Dim w As Single
        Dim h As Single
        Dim ex As Double
        Dim ey As Double
        Dim ofsX As Single
        Dim ofsY As Single
        Dim zoomX As Single
        Dim ZoomY As Single
        Dim zoomIniX As Single
        Dim zoomIniY As Single
        Dim genten As Point

    End Structure
    Public Structure point4
        Dim plot4() As Point
    End Structure

    ''' <summary>
    ''' subsetNobi indexes this by cell digit 0 to 9, so it must already hold the templates that
    ''' subKihonKukei builds when set1stMap runs.
    ''' </summary>
    Public kihonSqG() As drawSQM
    Public MtrixxGL() As MtrixM
    ''' <summary>
    ''' Resized to 10001 entries by subSelect and trimmed to the rectangle count by subSelHoriz.
    ''' </summary>
    Public rectColorG() As Color
    ''' <summary>
    ''' subSelHoriz trims this global to the rectangle count j, whatever array the caller passed as
    ''' linkL.
    ''' </summary>
    Public LinkG() As linkMM
    Public iniPlot As pictSet
    Public draw1 As Graphics

    Public drawrectG() As Rectangle
    Public drawrect2G() As Rectangle
    Public drawrectGc() As Rectangle

    Public SelMenGL As Integer
    Public SelTateGL As Integer
    Public SelHorizGL As Integer


    ''' <summary>
    ''' Line colour given to the highlighted row in subSelTate and to the highlighted cell in
    ''' subSelHoriz.
    ''' </summary>
    Public mtxColorG As Color
    Public baseColorG As Color
    Public SelColorG As Color
    ''' <summary>
    ''' lineColorG, filColorG and HanColorG are read when subKihonKukei runs; assigning new values
    ''' afterwards leaves templates already built holding the old ones.
    ''' </summary>
    Public lineColorG As Color
    Public filColorG As Brush
    Public HanColorG As Brush

    Private bol2do As Boolean
    ''' <summary>
    ''' Top-left corner of the last section rectangle placed by subSelTate or subSelHoriz;
    ''' subSelTate places its second filler column 47 units to the left of it.
    ''' </summary>
    Private tuikaIchi As Point
    ''' <summary>
    ''' Set by subGetHiroi to the larger of the grid's row count and cell count.
    ''' </summary>
    Private NarabiMX As Integer

    ''' <summary>
    ''' Allocates faces 1 to sizeMenSu and fills every row with a digit string whose length is the
    ''' face's cell count. Faces alternate orientation by the parity of face number plus tateyoko:
    ''' with tateyoko 0, face 1 is Tate and face 2 is Yoko. Index 0 becomes a header holding the
    ''' face count, which is also written to zentaiGL.sizeMenSu.
    ''' </summary>
    Public Sub set1stMap(ByRef zentaiL As zentaiM, ByRef mapL() As mapM, ByVal tateyoko As Integer)

        Dim retu As Integer
        Dim MenSiji As Integer

        Dim yoko As Integer = 1
        Dim tateX As Integer = 1
        Dim Depth As Integer = 1
        Dim mySwitch As byte
        Dim subsetgyou As Integer = 0

        ' Index 0 is reserved for the header that is written after the loop.
        ReDim mapL(zentaiL.sizeMenSu)

        For MenSiji = 1 To zentaiL.sizeMenSu

            With mapL(MenSiji)
                ' Tate when face number plus tateyoko is odd, Yoko when even; Tate faces get
                ' sizeYokosu - 1 rows of sizeTatesu cells, and Yoko faces get sizeTatesu - 1 rows
                ' of sizeYokosu cells.
                mySwitch = ((MenSiji + tateyoko) Mod 2)

                .ichiToshiNum = MenSiji
                .ichiYokoNum = yoko
                .ichiTateNum = tateX
                .ichiDepth = Depth
                .ichiMene = MenSiji

                If mySwitch = 1 Then
                    .retuSu = zentaiL.sizeYokosu - 1
                    .MasuSu = zentaiL.sizeTatesu
                    .narabiiSu = zentaiL.sizeTatesu
                    .tateyoko = EnumTateyoko.Tate
                    subsetgyou = defsGL.tobiT
                Else
                    .retuSu = zentaiL.sizeTatesu - 1
                    .MasuSu = zentaiL.sizeYokosu
                    .narabiiSu = zentaiL.sizeTatesu
                    .tateyoko = EnumTateyoko.Yoko
                    subsetgyou = defsGL.tobiY
                End If

                ReDim .retu(.retuSu)

                For retu = 1 To mapL(MenSiji).retuSu

                    .retu(retu).narabiID = ""
                    ' With subsetgyou 0 every row is a full piece. Otherwise only rows r where r
                    ' Mod (subsetgyou + 1) = 1 get a piece: with subsetgyou 2, rows 1, 4 and 7 are
                    ' filled, and rows 2, 3, 5 and 6 stay empty.
                    If subsetgyou = 0 Then
                        ' Padding the empty string gives MasuSu - 2 middle digits between a start
                        ' 1 and an end 3, so MasuSu 5 yields 12223; MasuSu must be at least 2,
                        ' because PadLeft throws on a negative width.
                        .retu(retu).narabiID = .retu(retu).narabiID.PadLeft(.MasuSu - 2, "2")
                        .retu(retu).narabiID = "1" & .retu(retu).narabiID & "3"
                    ElseIf ((retu) Mod (subsetgyou + 1)) = 1 Then
                        .retu(retu).narabiID = .retu(retu).narabiID.PadLeft(.MasuSu - 2, "2")
                        .retu(retu).narabiID = "1" & .retu(retu).narabiID & "3"
                    Else
                        ' Rows between the spaced pieces hold only digit 0.
                        .retu(retu).narabiID = .retu(retu).narabiID.PadLeft(.MasuSu, "0")
                    End If
                    .retu(retu).narabiIDA = .retu(retu).narabiID.ToCharArray()
                    .retu(retu).narabiLength = .retu(retu).narabiIDA.Length
                    .retu(retu).narabiSu = .MasuSu

                    ' Per-cell arrays are sized to the string length. narabiIDVol starts as zeros,
                    ' which subsetNobi needs in order to fill every cell.
                    ReDim .retu(retu).narabiRecta(.retu(retu).narabiLength - 1)
                    ReDim .retu(retu).Tnobi(.retu(retu).narabiLength - 1)
                    ReDim .retu(retu).Enobi(.retu(retu).narabiLength - 1)
                    ReDim .retu(retu).narabiIDVol(.retu(retu).narabiSu - 1)
                    ReDim .retu(retu).narabiIDVol2(.retu(retu).narabiSu - 1)

                    Call subsetNobi(.retu(retu))

                    ' narabiiSu ends as row 1's cell count, which is MasuSu for both orientations;
                    ' get1Hon later uses it as the number of cells to scan.
                    If retu = 1 Then
                        mapL(MenSiji).narabiiSu = .retu(retu).narabiSu
                    End If

                Next

            End With
        Next
        ' After the loop MenSiji is sizeMenSu + 1, so the header gets the face count; with
        ' sizeMenSu 0 the loop is skipped and the count is 0.
        With mapL(0)
            .ichiToshiNum = MenSiji - 1
            .ichiMene = MenSiji - 1
        End With
        zentaiGL.sizeMenSu = MenSiji - 1

    End Sub
    ''' <summary>
    ''' Fills each cell's length from the kihonSqG template whose index is the cell's digit. Only
    ''' cells whose narabiIDVol is still 0 are touched, so nonzero lengths already set by subNobiSet
    ''' survive a later call. Needs narabiIDA, narabiIDVol and narabiIDVol2 to hold at least
    ''' narabiSu entries.
    ''' </summary>
    Public Sub subsetNobi(ByRef rretu As retuM)
        Dim retsu As Integer
        With rretu

            For retsu = 0 To .narabiSu - 1

                If .narabiIDVol(retsu) = 0 Then
                    .narabiIDVol2(retsu) = "0"
                    Select Case .narabiIDA(retsu)
                        Case "0"
                            .narabiIDVol(retsu) = kihonSqG(0).Tnobi
                        Case "1"
                            .narabiIDVol(retsu) = kihonSqG(1).Tnobi
                        Case "2"
                            .narabiIDVol(retsu) = kihonSqG(2).Tnobi
                        Case "3"
                            .narabiIDVol(retsu) = kihonSqG(3).Tnobi
                        Case "4"
                            .narabiIDVol(retsu) = kihonSqG(4).Tnobi
                            .narabiIDVol2(retsu) = kihonSqG(4).Enobi
                        Case "5"
                            .narabiIDVol(retsu) = kihonSqG(5).Tnobi
                        Case "6"
                            .narabiIDVol(retsu) = kihonSqG(6).Tnobi
                        Case "7"
                            .narabiIDVol(retsu) = kihonSqG(7).Tnobi
                        Case "8"
                            .narabiIDVol(retsu) = kihonSqG(8).Tnobi
                        Case "9"
                            .narabiIDVol(retsu) = kihonSqG(9).Tnobi
                            .narabiIDVol2(retsu) = kihonSqG(9).Enobi
                    End Select
                End If

            Next
        End With

    End Sub
    ''' <summary>
    ''' Overrides lengths along one row. Start digits 1 and 6 take Tb, end digits 3 and 8 take Eb,
    ''' and joints 4 and 9 take both, with Tb also kept in Tnobi and Eb in Enobi. Middle digits 2
    ''' and 7 and digit 0 are left as they are.
    ''' </summary>
    Public Sub subNobiSet(ByRef onRetu As retuM, ByVal Tb As Integer, ByVal Eb As Integer)
        Dim retsu As Integer
        With onRetu
            For retsu = 0 To .narabiSu - 1

                Select Case .narabiIDA(retsu)
                    Case "0"
                    Case "1", "6"
                        .Tnobi(retsu) = Tb
                        .narabiIDVol(retsu) = Tb
                    Case "3", "8"
                        .Enobi(retsu) = Eb
                        .narabiIDVol(retsu) = Eb
                    Case "4", "9"
                        .Tnobi(retsu) = Tb
                        .Enobi(retsu) = Eb
                        ' A joint packs both ends into one value: Tb 30 and Eb 40 give 40.3.
                        ' subGetHiroi and get1Hon read the whole part as the closing piece's end
                        ' length and the fraction times 100 as the next piece's start length.
                        .narabiIDVol(retsu) = Eb + Tb / 100
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Maps a data point to picture coordinates with X = ofsX + x * ex and Y = h - y * ey - ofsY.
    ''' With ofsX 10, ex 0.5 and x 100, X is 60; with h 400, ofsY 20, ey 0.5 and y 100, Y is 330.
    ''' </summary>
    Public Function subPLT(ByVal dataax As Point, ByRef iniP As pictSet) As Point

        subPLT.X = CInt(iniP.ofsX + dataax.X * iniP.ex)
        subPLT.Y = CInt(-iniP.ofsY + (iniP.h - dataax.Y * iniP.ey))

    End Function
    ''' <summary>
    ''' Same X mapping as subPLT for one value; the sum is narrowed to Single before CInt rounds it.
    ''' </summary>
    Public Function subPlX(ByVal dataax As Single, ByRef iniP As pictSet) As Integer

        subPlX = CInt(CSng(iniP.ofsX + dataax * iniP.ex))

    End Function
    ''' <summary>
    ''' Same Y mapping as subPLT for one integer value.
    ''' </summary>
    Public Function subPlY(ByVal dataay As Integer, ByRef iniP As pictSet) As Integer

        subPlY = CInt(CSng(-iniP.ofsY + (iniP.h - dataay * iniP.ey)))

    End Function
    ''' <summary>
    ''' Inverse of subPlX: picture X 60 with ofsX 10 and ex 0.5 gives data X 100. ex must be nonzero
    ''' for a finite result.
    ''' </summary>
    Public Function subGetX(ByVal dataaX As Integer, ByRef iniP As pictSet) As Single

        subGetX = (dataaX - iniP.ofsX) / iniP.ex

    End Function
    ''' <summary>
    ''' Inverse of subPlY: picture Y 330 with h 400, ofsY 20 and ey 0.5 gives (400 - 350) / 0.5 =
    ''' 100.
    ''' </summary>
    Public Function subGetY(ByVal dataaY As Integer, ByRef iniP As pictSet) As Single

        subGetY = (iniP.h - (dataaY + iniP.ofsY)) / iniP.ey

    End Function
    ''' <summary>
    ''' Maps the corner as subPLT does and scales the size by ex and ey. The height is not negated,
    ''' so in picture space the rectangle extends downward from the mapped corner.
    ''' </summary>
    Public Function subPLR(ByVal dataax As Rectangle, ByRef iniP As pictSet) As Rectangle

        subPLR.X = CInt(iniP.ofsX + dataax.X * iniP.ex)
        subPLR.Y = CInt(-iniP.ofsY + (iniP.h - dataax.Y * iniP.ey))
        subPLR.Width = CInt(dataax.Width * iniP.ex)
        subPLR.Height = CInt(dataax.Height * iniP.ey)

    End Function
    ''' <summary>
    ''' Rebuilds the array as 11 templates, indices 0 to 10, so the length and layout functions can
    ''' index it directly by a cell's digit. Every value is taken from defsGL and the colour globals
    ''' at call time, so this must run after they are set. Digits 4 and 6 to 9 carry Hanwari 2,
    ''' zaiFlg H, and half zHaba and half gaku. Digits 1 to 3 carry Hanwari 1, zaiFlg F and full
    ''' values. Digit 0 has zero length and zero gaku.
    ''' </summary>
    Public Sub subKihonKukei(ByRef kihonsqL() As drawSQM)

        ReDim kihonsqL(10)

        With kihonsqL(0)
            .sTmemo = "材がないところ"
            .knum = 0
            .toshi = 0
            .Tnobi = 0
            .Enobi = 0
            .Hanwari = 1
            .syubetu = 0

            ' kitenV and kitenH are Integer fields, so the products are rounded on assignment;
            ' with DcellHaba 100 this template shifts by -30 vertically and by 10 horizontally.
            .kitenV = -defsGL.DcellHaba * 0.3
            .kitenH = defsGL.DcellHaba * 0.1
            .rectReal.X = 0
            .rectReal.Y = -defsGL.DZaiAstusa * 0.6
            .rectReal.Width = defsGL.DcellHaba * 0.8
            .rectReal.Height = defsGL.DzaiHaba * 0.8
            .rectReal2.X = 0
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba * 0.8
            .rectReal2.Height = defsGL.DzaiHaba * 0.8

            .zNagasa = 0
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba
            .gaku = 0
            .liness = 1
            .fillColor = Brushes.White
            .lineColor = lineColorG
            .dotliness = 1
            .zaiFlg = "F"
            ' Every filled template stores the same ratio, RcellHaba / DcellHaba.
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(1)
            .sTmemo = "始端部"
            .toshi = 0
            .knum = 0
            ' Start, end and joint templates take RtanNobi as their default length, while the
            ' middle templates 2 and 7 take RcellHaba.
            .Tnobi = defsGL.RtanNobi
            .Enobi = 0
            .Hanwari = 1
            .syubetu = 1
            .kitenV = -defsGL.DcellHaba * 0.2
            .kitenH = defsGL.DcellHaba * 0.4
            .rectReal.X = 0
            .rectReal.Y = -defsGL.DZaiAstusa * 0.5
            .rectReal.Width = defsGL.DcellHaba * 0.6
            .rectReal.Height = defsGL.DzaiHaba

            .rectReal2.X = defsGL.DcellHaba / 2
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba / 2
            .rectReal2.Height = defsGL.DzaiHaba / 8
            .liness = 1
            .fillColor = filColorG
            .lineColor = Color.Yellow
            .dotliness = 1

            ' zNagasa is half a cell plus RkudeHaba for start and end templates, and a full cell
            ' plus RkudeHaba for middles and joints.
            .zNagasa = defsGL.RcellHaba / 2 + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba
            .gaku = defsGL.TkinGaku

            .zaiFlg = "F"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(2)
            .sTmemo = "材があるところ"
            .knum = 0
            .toshi = 0
            .Tnobi = defsGL.RcellHaba
            .Enobi = 0
            .Hanwari = 1
            .syubetu = 2

            .kitenV = -defsGL.DcellHaba * 0.1
            .kitenH = 0
            .rectReal.X = 0
            .rectReal.Y = -defsGL.DZaiAstusa * 0.5
            .rectReal.Width = defsGL.DcellHaba
            .rectReal.Height = defsGL.DzaiHaba

            .rectReal2.X = 0
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba
            .rectReal2.Height = defsGL.DzaiHaba

            .zNagasa = defsGL.RcellHaba + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba
            .gaku = defsGL.TkinGaku

            .liness = 1
            .fillColor = filColorG
            .lineColor = lineColorG
            .dotliness = 1
            .zaiFlg = "F"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(3)
            .sTmemo = "終端部"
            .knum = 0
            .toshi = 0
            .Tnobi = defsGL.RtanNobi
            ' End templates also set Enobi to RtanNobi, though subsetNobi copies Enobi only for
            ' digits 4 and 9.
            .Enobi = defsGL.RtanNobi
            .Hanwari = 1
            .syubetu = 3
            .kitenV = -defsGL.DcellHaba * 0.5
            .kitenH = 0
            .rectReal.X = 0
            .rectReal.Y = -defsGL.DZaiAstusa * 0.2
            .rectReal.Width = defsGL.DcellHaba * 0.6
            .rectReal.Height = defsGL.DzaiHaba
            .rectReal2.X = 0
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba * 0.5
            .rectReal2.Height = defsGL.DzaiHaba * 0.5

            .zNagasa = defsGL.RcellHaba / 2 + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba
            .gaku = defsGL.TkinGaku

            .liness = 1
            .fillColor = filColorG
            .lineColor = Color.Yellow
            .dotliness = 1
            .zaiFlg = "F"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(4)
            .sTmemo = "終端と始端　つなぎ"
            .knum = 0
            .toshi = 0
            .Tnobi = defsGL.RtanNobi
            .Enobi = defsGL.RtanNobi
            .syubetu = 4
            .kitenV = 0
            ' Joints shift horizontally by half of DkudeHaba for digit 4, or by minus a full
            ' DkudeHaba for digit 9, instead of by a share of the cell width.
            .kitenH = defsGL.DkudeHaba / 2
            .rectReal.X = 0
            .rectReal.Y = 0
            .rectReal.Width = defsGL.DcellHaba
            .rectReal.Height = defsGL.DzaiHaba

            .zNagasa = defsGL.RcellHaba + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba / 2
            .gaku = defsGL.TkinGaku / 2
            .liness = 1
            .fillColor = Brushes.DarkOrange
            .lineColor = Color.Yellow
            ' Only this template sets dotliness to 2.
            .dotliness = 2
            .Hanwari = 2
            .zaiFlg = "H"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(5)
        End With

        With kihonsqL(6)
            .sTmemo = "始端部 半割り"
            .knum = 0
            .toshi = 0
            .Tnobi = defsGL.RtanNobi
            .Enobi = 0
            .Hanwari = 1
            .syubetu = 6
            .kitenV = -defsGL.DcellHaba * 0.2
            .kitenH = defsGL.DcellHaba * 0.4
            .rectReal.X = 0
            .rectReal.Y = -defsGL.DZaiAstusa * 0.5
            .rectReal.Width = defsGL.DcellHaba * 0.6
            .rectReal.Height = defsGL.DzaiHaba
            .rectReal2.X = defsGL.DcellHaba / 2
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba / 2
            .rectReal2.Height = defsGL.DzaiHaba / 8

            .zNagasa = defsGL.RcellHaba / 2 + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba / 2
            .gaku = defsGL.TkinGaku / 2
            .liness = 1
            .fillColor = HanColorG
            .lineColor = Color.DarkKhaki
            .dotliness = 1
            .Hanwari = 2
            .zaiFlg = "H"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(7)
            .sTmemo = "材がある　半割り"
            .knum = 0
            .toshi = 0
            .Tnobi = defsGL.RcellHaba
            .Enobi = 0
            .syubetu = 7
            .kitenV = -defsGL.DcellHaba * 0.2
            .kitenH = -defsGL.DcellHaba * 0.2
            .rectReal.X = 0
            .rectReal.Y = 0
            .rectReal.Width = defsGL.DcellHaba
            .rectReal.Height = defsGL.DzaiHaba
            .rectReal2.X = 0
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba
            .rectReal2.Height = defsGL.DzaiHaba

            .zNagasa = defsGL.RcellHaba + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba / 2
            .gaku = defsGL.TkinGaku / 2
            .liness = 1
            .fillColor = HanColorG
            .lineColor = Color.LightGreen
            .dotliness = 1
            .Hanwari = 2
            .zaiFlg = "H"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(8)
            .sTmemo = "終端部　半割り"
            .knum = 0
            .toshi = 0
            .Enobi = defsGL.RtanNobi
            .Tnobi = defsGL.RtanNobi
            .syubetu = 8
            .kitenV = -defsGL.DcellHaba * 0.5
            .kitenH = 0
            .rectReal.X = 0
            .rectReal.Y = -defsGL.DZaiAstusa * 0.2
            .rectReal.Width = defsGL.DcellHaba * 0.6
            .rectReal.Height = defsGL.DzaiHaba
            .rectReal2.X = 0
            .rectReal2.Y = 0
            .rectReal2.Width = defsGL.DcellHaba * 0.5
            .rectReal2.Height = defsGL.DzaiHaba * 0.5

            .zNagasa = defsGL.RcellHaba / 2 + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba / 2
            .gaku = defsGL.TkinGaku / 2
            .liness = 1
            .fillColor = HanColorG
            .lineColor = Color.DarkKhaki
            .dotliness = 1
            .Hanwari = 2
            .zaiFlg = "H"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba
        End With

        With kihonsqL(9)
            .sTmemo = "　終端と始端　つなぎ"
            .knum = 0
            .toshi = 0
            .Tnobi = defsGL.RtanNobi
            .Enobi = defsGL.RtanNobi
            .syubetu = 9
            .kitenV = 0
            .kitenH = -defsGL.DkudeHaba
            .rectReal.X = 0
            .rectReal.Y = 0
            .rectReal.Width = defsGL.DcellHaba
            ' The digit 9 joint takes its drawn height from half of DZaiAstusa rather than from
            ' DzaiHaba.
            .rectReal.Height = defsGL.DZaiAstusa / 2

            .zNagasa = defsGL.RcellHaba + defsGL.RkudeHaba
            .zAtusa = defsGL.DZaiAstusa
            .zHaba = defsGL.RzaiHaba / 2
            .gaku = defsGL.TkinGaku / 2
            .liness = 1
            .fillColor = Brushes.DarkOrange
            .lineColor = Color.Yellow
            .dotliness = 1

            .Hanwari = 2
            .zaiFlg = "H"
            .DrawRetio = defsGL.RcellHaba / defsGL.DcellHaba

        End With

    End Sub

    ''' <summary>
    ''' Returns six strings for one link record: a constant 6, the face pair number, the row, the
    ''' 1-based cell number, the orientation label, and a caption that joins them with the row's
    ''' cell count. Faces 3 and 4 both give pair 2, since Int(4 / 2) and Int(5 / 2) are both 2.
    ''' </summary>
    Public Function MapMoji(ByVal linkP As linkMM) As String()

        Dim strr(5) As String
        strr(0) = "6"
        strr(1) = Int((linkP.menBango + 1) / 2).ToString
        strr(2) = linkP.retuBango.ToString
        strr(3) = (linkP.cellBango + 1).ToString
        ' Choose picks the first label for tateyoko 1 and the second for 2; any other value
        ' returns Nothing.
        strr(4) = Choose(linkP.tateyoko, "縦", "横")

        strr(5) = strr(1) & "面　" & strr(4) & " " & strr(2) & "列　" & strr(3) & "セル / " & linkP.masuSu.ToString

        MapMoji = strr

    End Function
    ''' <summary>
    ''' Lays out the plan view of face pair menSiji, which is faces menSiji*2 - 1 and menSiji*2, as
    ''' one rectangle per cell. Returns a 10001-entry array in which only indices 0 to j - 1 are
    ''' filled. Resets linkL and rectColorG, restarts j at 0, and also stores each rectangle into
    ''' its row's narabiRecta. Row TateM on a Tate face and row horiz on a Yoko face set DrawMK(0)
    ''' and DrawMK(1) from their first cell.
    ''' </summary>
    Public Function subSelect(ByVal maPLL() As mapM, ByVal kihonSQ() As drawSQM, ByRef linkL() As linkMM, ByVal menSiji As Integer, ByRef j As Integer, ByVal horiz As Integer, ByVal TateM As Integer) As Rectangle()

        Dim mensu As Integer
        Dim retsu As Integer
        Dim cell As Integer

        ' Fixed capacity: the two faces together can hold at most 10001 cells.
        Dim rectHima(10000) As Rectangle
        ReDim linkL(10000)
        ReDim rectColorG(10000)

        Dim drawP As Point
        Dim hantei As Integer
        Dim zaiBango As Integer = 1
        j = 0 '連番
        Dim NewXV As Single
        Dim NewYV As Single

        For mensu = (menSiji * 2 - 1) To menSiji * 2
            ' If the pair's second face is past the face count in mapGL(0), only the first face is
            ' drawn.
            If mensu > mapGL(0).ichiToshiNum Then Exit For
            With maPLL(mensu)

                For retsu = 1 To .retuSu
                    ' Tate faces draw each row as a column: X steps one DcellHaba per row, and Y
                    ' restarts for each row and steps one DcellHaba per cell. Yoko faces draw rows
                    ' as lines: X restarts for each row and Y steps per row.
                    If .tateyoko = EnumTateyoko.Tate Then
                        If retsu = 1 Then
                            drawP.X = defsGL.DcellHaba
                            drawP.Y = defsGL.DcellHaba + defsGL.DtanbNobi / 2
                            NewXV = defsGL.DcellHaba
                            NewYV = defsGL.DcellHaba
                        Else
                            drawP.X = drawP.X + NewXV
                            drawP.Y = defsGL.DcellHaba + defsGL.DtanbNobi / 2
                        End If

                    Else
                        If retsu = 1 Then
                            drawP.X = defsGL.DtanbNobi / 2
                            drawP.Y = defsGL.DcellHaba * 0.8
                            NewXV = defsGL.DcellHaba
                            NewYV = defsGL.DcellHaba
                        Else

                            drawP.X = defsGL.DtanbNobi / 2
                            drawP.Y = drawP.Y + NewYV
                        End If
                    End If
                    .retu(retsu).narabiRecta = New Rectangle(.retu(retsu).narabiLength - 1) {}
                    For cell = 0 To maPLL(mensu).retu(retsu).narabiLength - 1
                        ' The cell's digit selects its template; a character that is not a digit
                        ' fails the conversion to Integer.
                        hantei = maPLL(mensu).retu(retsu).narabiIDA(cell).ToString

                        If .tateyoko = EnumTateyoko.Tate Then
                            ' Width and height are swapped from the template, the thinner side is
                            ' widened by 1.5, and the rectangle is shifted by kitenV.
                            rectHima(j).Width = 1.5 * kihonSQ(hantei).rectReal.Height
                            rectHima(j).Height = kihonSQ(hantei).rectReal.Width
                            rectHima(j).X = drawP.X
                            rectHima(j).Y = drawP.Y + kihonSQ(hantei).kitenV
                            .retu(retsu).narabiRecta(cell) = rectHima(j)

                            drawP.Y = drawP.Y + NewYV

                            ' DrawMK(0) is set from the position after row TateM's first cell,
                            ' shifted by kitenV and by -220 in Y. Its size is a fifth by a quarter
                            ' of the template width.
                            If retsu = TateM And cell = 0 Then

                                DrawMK(0).X = drawP.X
                                DrawMK(0).Y = drawP.Y + kihonSQ(hantei).kitenV - 220
                                DrawMK(0).Width = kihonSQ(hantei).rectReal.Width / 5
                                DrawMK(0).Height = kihonSQ(hantei).rectReal.Width / 4

                            End If
                            linkL(j).lineColor = kihonSQ(hantei).lineColor
                            linkL(j).filColor = kihonSQ(hantei).fillColor
                        Else
                            rectHima(j).Width = kihonSQ(hantei).rectReal.Width
                            rectHima(j).Height = 1.5 * kihonSQ(hantei).rectReal.Height
                            rectHima(j).X = drawP.X + kihonSQ(hantei).kitenH
                            ' Here Y is pushed down by the rectangle's own height instead of by
                            ' kitenV.
                            rectHima(j).Y = drawP.Y + rectHima(j).Height
                            .retu(retsu).narabiRecta(cell) = rectHima(j)

                            drawP.X = drawP.X + NewXV

                            If retsu = horiz And cell = 0 Then

                                DrawMK(1).X = drawP.X - 160
                                DrawMK(1).Y = drawP.Y + kihonSQ(hantei).kitenV + 50
                                DrawMK(1).Width = kihonSQ(hantei).rectReal.Width / 5
                                DrawMK(1).Height = kihonSQ(hantei).rectReal.Width / 4

                            End If
                            linkL(j).lineColor = kihonSQ(hantei).lineColor
                            linkL(j).filColor = kihonSQ(hantei).fillColor
                        End If

                        linkL(j).ToshiNum = j
                        linkL(j).menBango = mensu
                        linkL(j).masuSu = maPLL(mensu).retu(retsu).narabiSu
                        linkL(j).retuBango = retsu
                        linkL(j).cellBango = cell
                        linkL(j).strr = maPLL(mensu).retu(retsu).narabiID

                        linkL(j).tateyoko = maPLL(mensu).tateyoko
                        linkL(j).GamenBetu = EnumGamen.Men
                        linkL(j).zokuse = hantei

                        linkL(j).hanwari = kihonSQ(hantei).Hanwari
                        ' ZaiBango numbers the pieces within the pair. Start and middle cells take
                        ' the current number; end and joint cells take it and then advance it. So
                        ' with two rows 12223, every cell of the first row gets 1 and every cell
                        ' of the second gets 2. Digit 0 gets 0.
                        Select Case hantei
                            Case "0"
                                linkL(j).ZaiBango = 0
                            Case "1", "6"
                                linkL(j).ZaiBango = zaiBango
                            Case "2", "7"
                                linkL(j).ZaiBango = zaiBango
                            Case "3", "8"
                                linkL(j).ZaiBango = zaiBango
                                zaiBango += 1
                            Case "4", "9"
                                linkL(j).ZaiBango = zaiBango
                                zaiBango += 1
                        End Select

                        j += 1
                    Next

                Next
            End With
        Next

        ' The full 10001-entry array is returned, so j is needed to know how many entries are
        ' filled.
        subSelect = rectHima

    End Function

    ''' <summary>
    ''' Appends the vertical section through row RetuSiji of every face to drawRect and linkL from
    ''' index j onward, tagging each record EnumGamen.Tate. Tate faces contribute every cell of that
    ''' row; Yoko faces contribute one cell from each of their rows. Each face's column sits
    ''' DzaiHaba further left per face number. When inttateStartG is 0, two columns of white filler
    ''' rectangles follow the faces.
    ''' </summary>
    Public Function subSelTate(ByVal maPLL() As mapM, ByVal kihonSQ() As drawSQM, ByRef linkL() As linkMM, ByVal MenSiji As Integer, ByVal RetuSiji As Integer, ByRef drawRect() As Rectangle, ByRef j As Integer, ByVal hORIZ As Integer) As Rectangle()

        Dim cell As Integer
        Dim toshi As Integer
        Dim kanri As Integer
        Dim DrawP As Point
        Dim hantei As Integer
        Dim retu As Integer


        For toshi = 1 To zentaiGL.sizeMenSu
            With maPLL(toshi)
                If .tateyoko = EnumTateyoko.Tate Then
                    DrawP.X = -(defsGL.DzaiHaba / 1 * toshi) - 100
                    DrawP.Y = defsGL.DtanbNobi * 0.8

                    ' Y steps one DcellHaba before each cell, so the first cell already sits one
                    ' cell below the start.
                    For cell = 0 To maPLL(toshi).retu(RetuSiji).narabiLength - 1
                        hantei = maPLL(toshi).retu(RetuSiji).narabiIDA(cell).ToString
                        DrawP.Y = DrawP.Y + defsGL.DcellHaba
                        drawRect(j).X = DrawP.X
                        drawRect(j).Y = DrawP.Y + kihonSQ(hantei).kitenV
                        drawRect(j).Width = 1.3 * kihonSQ(hantei).rectReal.Height
                        drawRect(j).Height = kihonSQ(hantei).rectReal.Width
                        ' DrawMK(2) is set on the first cell of face MenSiji*2 - 1 when Not
                        ' inttateStartG holds.
                        If Not inttateStartG Then
                            If toshi = (MenSiji * 2 - 1) And cell = 0 Then

                                DrawMK(2).X = DrawP.X + 10
                                DrawMK(2).Y = DrawP.Y + kihonSQ(hantei).kitenV - 120
                                DrawMK(2).Width = kihonSQ(hantei).rectReal.Width / 5
                                DrawMK(2).Height = kihonSQ(hantei).rectReal.Width / 4

                            End If
                        End If
                        linkL(j).lineColor = kihonSQ(hantei).lineColor
                        linkL(j).filColor = kihonSQ(hantei).fillColor
                        linkL(j).ToshiNum = j
                        linkL(j).menBango = toshi
                        linkL(j).masuSu = maPLL(toshi).retu(RetuSiji).narabiSu
                        linkL(j).retuBango = RetuSiji
                        linkL(j).cellBango = cell
                        linkL(j).strr = maPLL(toshi).retu(RetuSiji).narabiID
                        linkL(j).tateyoko = maPLL(toshi).tateyoko
                        linkL(j).GamenBetu = EnumGamen.Tate
                        linkL(j).zokuse = hantei
                        linkL(j).hanwari = kihonSQ(hantei).Hanwari

                        j += 1
                    Next

                Else
                    ' Row RetuSiji is read as cell index kanri - 2 of each Yoko row, with RetuSiji
                    ' 1 treated like 2. So RetuSiji 1 or 2 reads cell 0, and RetuSiji 5 reads cell
                    ' 3.
                    If RetuSiji = 1 Then
                        kanri = 2
                    Else
                        kanri = RetuSiji
                    End If
                    DrawP.X = -(defsGL.DzaiHaba / 1 * toshi) - 100
                    DrawP.Y = defsGL.DcellHaba * 1.3

                    ' retu keeps the row count of the last Yoko face processed and sets the length
                    ' of the filler columns below; with no Yoko face it stays 0 and no filler is
                    ' added.
                    retu = maPLL(toshi).retuSu
                    For cell = 1 To maPLL(toshi).retuSu
                        hantei = maPLL(toshi).retu(cell).narabiIDA(kanri - 2).ToString
                        ' Unlike the Tate branch, the template's rectReal X and Y are added as
                        ' offsets, and the height is the template's zAtusa.
                        drawRect(j).X = DrawP.X + kihonSQ(hantei).rectReal.X
                        drawRect(j).Y = DrawP.Y + kihonSQ(hantei).rectReal.Y
                        drawRect(j).Width = 1.5 * kihonSQ(hantei).rectReal.Height
                        drawRect(j).Height = kihonSQ(hantei).zAtusa

                        If inttateStartG <> 0 Then
                            If toshi = (MenSiji * 2 - 1) And cell = 1 Then

                                DrawMK(2).X = DrawP.X + 10
                                DrawMK(2).Y = DrawP.Y + kihonSQ(hantei).kitenV - 120
                                DrawMK(2).Width = kihonSQ(hantei).rectReal.Width / 5
                                DrawMK(2).Height = kihonSQ(hantei).rectReal.Width / 4

                            End If
                        End If

                        ' Remembers the last Yoko rectangle, because the second filler column is
                        ' placed relative to it.
                        tuikaIchi.X = drawRect(j).X
                        tuikaIchi.Y = drawRect(j).Y

                        ' The row matching hORIZ keeps its fill but takes mtxColorG as its line
                        ' colour.
                        If cell = hORIZ Then
                            linkL(j).filColor = kihonSQ(hantei).fillColor
                            linkL(j).lineColor = mtxColorG
                        Else
                            linkL(j).filColor = kihonSQ(hantei).fillColor
                            linkL(j).lineColor = kihonSQ(hantei).lineColor

                        End If
                        DrawP.Y = DrawP.Y + defsGL.DcellHaba
                        linkL(j).ToshiNum = j
                        linkL(j).menBango = toshi
                        linkL(j).masuSu = maPLL(toshi).retu(cell).narabiSu
                        linkL(j).retuBango = cell
                        ' These records hold the row in retuBango and MenSiji - 1 in cellBango.
                        linkL(j).cellBango = MenSiji - 1
                        linkL(j).strr = maPLL(toshi).retu(cell).narabiID
                        linkL(j).GamenBetu = EnumGamen.Tate
                        linkL(j).tateyoko = maPLL(toshi).tateyoko
                        linkL(j).zokuse = hantei

                        linkL(j).hanwari = kihonSQ(hantei).Hanwari
                        j += 1
                    Next

                End If

            End With
        Next
        '縦入力
        '空白部分

        If inttateStartG = 0 Then
            ' Filler rectangles use the digit 0 template with white fill and line, menBango 8 and
            ' GamenBetu 8, which is none of the EnumGamen values, and each column has retu
            ' entries. The first column starts near the origin; the second starts 47 units left of
            ' the last Yoko rectangle.
            DrawP.X = -(defsGL.DzaiHaba / 1.3) - 78
            DrawP.Y = defsGL.DcellHaba + 30

            For cell = 1 To retu
                hantei = 0
                drawRect(j).X = DrawP.X + kihonSQ(hantei).rectReal.X
                drawRect(j).Y = DrawP.Y + kihonSQ(hantei).rectReal.Y
                drawRect(j).Width = 1.3 * kihonSQ(hantei).rectReal.Height
                drawRect(j).Height = kihonSQ(hantei).zAtusa
                linkL(j).filColor = Brushes.White
                linkL(j).lineColor = Color.White
                DrawP.Y = DrawP.Y + defsGL.DcellHaba
                linkL(j).ToshiNum = j
                linkL(j).menBango = 8
                linkL(j).masuSu = 0
                linkL(j).retuBango = 0
                linkL(j).cellBango = 0
                linkL(j).strr = 0
                linkL(j).GamenBetu = 8
                linkL(j).tateyoko = 0
                linkL(j).zokuse = 0
                linkL(j).hanwari = 0
                j += 1
            Next

            DrawP.X = tuikaIchi.X - 47
            DrawP.Y = defsGL.DzaiHaba + 100

            For cell = 1 To retu
                hantei = 0
                drawRect(j).X = DrawP.X + kihonSQ(hantei).rectReal.X
                drawRect(j).Y = DrawP.Y + kihonSQ(hantei).rectReal.Y
                drawRect(j).Width = 1.3 * kihonSQ(hantei).rectReal.Height
                drawRect(j).Height = kihonSQ(hantei).zAtusa
                linkL(j).filColor = Brushes.White
                linkL(j).lineColor = Color.White
                DrawP.Y = DrawP.Y + defsGL.DcellHaba
                linkL(j).ToshiNum = j
                linkL(j).menBango = 8
                linkL(j).masuSu = 0
                linkL(j).retuBango = 0
                linkL(j).cellBango = 0
                linkL(j).strr = 0
                linkL(j).GamenBetu = 8
                linkL(j).tateyoko = 0
                linkL(j).zokuse = 0
                linkL(j).hanwari = 0
                j += 1
            Next

        End If


        subSelTate = drawRect
    End Function

    ''' <summary>
    ''' Appends the horizontal section, tagged EnumGamen.Horiz, after the entries already in
    ''' drawRect and linkL. It then trims drawRect, rectColorG and LinkG to j entries, so it has to
    ''' be the last of the three layout calls. Faces are stacked in Y by ichiMene steps of DzaiHaba.
    ''' Tate faces give one cell from each row; Yoko faces give every cell of row Horiz.
    ''' </summary>
    Public Function subSelHoriz(ByVal maPLL() As mapM, ByVal kihonSQ() As drawSQM, ByRef linkL() As linkMM, ByVal MenSiji As Integer, ByVal RetuSiji As Integer, ByRef drawRect() As Rectangle, ByRef j As Integer, ByRef Horiz As Integer) As Rectangle()

        Dim cell As Integer
        Dim toshi As Integer
        Dim hantei As Integer
        Dim DrawP As Point
        Dim x As Single
        Dim y As Single
        Dim siji As Integer

        '横入力
        For toshi = 1 To zentaiGL.sizeMenSu
            With maPLL(toshi)
                If .tateyoko = EnumTateyoko.Tate Then
                    DrawP.X = defsGL.DzaiHaba + 100
                    DrawP.Y = -defsGL.DzaiHaba * 1 - 200
                    x = defsGL.DcellHaba
                    y = -defsGL.DzaiHaba

                    For cell = 1 To maPLL(toshi).retuSu
                        With maPLL(toshi)

                            ' Horiz 1 and 2 both read cell index 0, as kanri does in subSelTate:
                            ' siji is at least 2 and the cell read is siji - 2.
                            If Horiz = 1 Then
                                siji = Horiz + 1
                            Else
                                siji = Horiz
                            End If

                            hantei = .retu(cell).narabiIDA(siji - 2).ToString
                            ' Within a face, each row steps right by DcellHaba, starting half a
                            ' DzaiHaba left of DrawP. Each face is placed ichiMene times DzaiHaba
                            ' further toward negative Y, plus the template's rectReal.X.
                            drawRect(j).X = DrawP.X + x * (cell - 1) - defsGL.DzaiHaba / 2
                            drawRect(j).Y = DrawP.Y + y * maPLL(toshi).ichiMene + kihonSQ(hantei).rectReal.X
                            drawRect(j).Width = kihonSQ(hantei).zAtusa * 0.8
                            drawRect(j).Height = kihonSQ(hantei).zHaba * 1

                            If inttateStartG <> 0 Then
                                ' DrawMK(3) marks the first row of face MenSiji*2, the second face
                                ' of the pair.
                                If toshi = (MenSiji * 2) And cell = 1 Then
                                    DrawMK(3).X = drawRect(j).X - 40
                                    DrawMK(3).Y = drawRect(j).Y + 30
                                    DrawMK(3).Width = kihonSQ(hantei).rectReal.Width / 5
                                    DrawMK(3).Height = kihonSQ(hantei).rectReal.Width / 4

                                End If
                            End If
                            tuikaIchi.X = drawRect(j).X
                            tuikaIchi.Y = drawRect(j).Y
                            linkL(j).filColor = kihonSQ(hantei).fillColor

                            ' The row equal to RetuSiji is outlined in mtxColorG.
                            If cell = RetuSiji Then
                                linkL(j).lineColor = mtxColorG

                            Else
                                linkL(j).lineColor = kihonSQ(hantei).lineColor

                            End If

                            linkL(j).ToshiNum = j
                            linkL(j).menBango = toshi
                            linkL(j).masuSu = maPLL(toshi).retu(cell).narabiSu
                            linkL(j).retuBango = cell
                            linkL(j).cellBango = siji - 2
                            ' strr holds only the single digit here, while the other layouts store
                            ' the whole row string.
                            linkL(j).strr = .retu(cell).narabiIDA(siji - 2)

                            linkL(j).tateyoko = maPLL(toshi).tateyoko
                            linkL(j).GamenBetu = EnumGamen.Horiz
                            linkL(j).zokuse = hantei

                            linkL(j).hanwari = kihonSQ(hantei).Hanwari
                            j += 1
                        End With
                    Next
                Else

                    DrawP.X = defsGL.DzaiHaba
                    DrawP.Y = -defsGL.DzaiHaba - 200

                    x = defsGL.DcellHaba
                    y = -defsGL.DzaiHaba
                    ' A Horiz equal to retu.Length, one past the last row, is lowered to the last
                    ' row; Horiz is ByRef, so the caller sees the lowered value.
                    If Horiz = maPLL(toshi).retu.Length Then Horiz = Horiz - 1
                    ' The cell count comes from row 1; set1stMap gives every row of a face that
                    ' same length.
                    For cell = 0 To maPLL(toshi).retu(1).narabiSu - 1

                        hantei = maPLL(toshi).retu(Horiz).narabiIDA(cell).ToString

                        drawRect(j).X = DrawP.X + kihonSQ(hantei).kitenH
                        drawRect(j).Y = DrawP.Y + y * maPLL(toshi).ichiMene
                        drawRect(j).Width = kihonSQ(hantei).rectReal.Width
                        drawRect(j).Height = kihonSQ(hantei).zHaba
                        linkL(j).filColor = kihonSQ(hantei).fillColor
                        linkL(j).lineColor = kihonSQ(hantei).lineColor

                        If Not inttateStartG Then
                            If toshi = (MenSiji * 2) And cell = 0 Then
                                DrawMK(3).X = drawRect(j).X - 40
                                DrawMK(3).Y = drawRect(j).Y + 30
                                DrawMK(3).Width = kihonSQ(hantei).rectReal.Width / 5
                                DrawMK(3).Height = kihonSQ(hantei).rectReal.Width / 4

                            End If
                        End If
                        DrawP.X = DrawP.X + defsGL.DcellHaba

                        linkL(j).ToshiNum = j
                        linkL(j).menBango = toshi
                        linkL(j).masuSu = maPLL(toshi).retu(Horiz).narabiSu
                        linkL(j).retuBango = Horiz
                        linkL(j).cellBango = cell
                        linkL(j).strr = maPLL(toshi).retu(Horiz).narabiID
                        linkL(j).GamenBetu = EnumGamen.Horiz
                        linkL(j).tateyoko = maPLL(toshi).tateyoko
                        linkL(j).zokuse = hantei

                        linkL(j).hanwari = kihonSQ(hantei).Hanwari
                        j += 1
                    Next

                End If
            End With
        Next
        ' Trimming to j - 1 drops the unused slots of the 10001-entry buffers. LinkG and
        ' rectColorG are the globals, trimmed whatever array came in as linkL.
        ReDim Preserve drawRect(j - 1)
        ReDim Preserve rectColorG(j - 1)
        ReDim Preserve LinkG(j - 1)

        subSelHoriz = drawRect
    End Function
    ''' <summary>
    ''' Cuts every row of every face into pieces and returns them as mapLocal(1) onward, with the
    ''' grid sizes from zentaiGL and the piece count in mapLocal(0). A start digit 1 or 6 opens a
    ''' piece, middles 2 and 7 extend it, ends 3 and 8 close it, and joints 4 and 9 close it and
    ''' open the next. A piece still open when the scan ends is dropped by the final resize.
    ''' </summary>
    Public Function subGetHiroi(ByVal mapGR() As mapM, ByVal kihonS() As drawSQM) As mapM()

        Dim menSiji As Integer
        Dim retsu As Integer
        Dim cell As Integer
        Dim jj As Integer = 1
        Dim jji As Integer = 0
        Dim zaiFugo As Integer

        Dim mapLocal(1000) As mapM

        With mapLocal(0)
            .ichiDepth = zentaiGL.sunpoOkuSize
            .ichiYokoNum = zentaiGL.sunpoYokoSize
            .ichiTateNum = zentaiGL.sunpoTateSize
            .ichiMene = zentaiGL.sizeMenSu
            .retuSu = zentaiGL.sizeYokosu
            .narabiiSu = zentaiGL.sizeTatesu

            NarabiMX = Math.Max(.retuSu, .narabiiSu)
        End With

        For menSiji = 1 To mapGL(0).ichiToshiNum

            ' The first piece's buffers get 201 slots; each later piece gets 101 when the previous
            ' piece closes.
            If menSiji = 1 Then
                ReDim mapLocal(jj).KnarabiIDA(200)
                ReDim mapLocal(jj).KnarabiIDVol(200)
            End If

            For retsu = 1 To mapGR(menSiji).retuSu

                For cell = 0 To mapGR(menSiji).retu(retsu).narabiSu - 1

                    With mapGR(menSiji).retu(retsu)
                        zaiFugo = Val(.narabiIDA(cell))
                        Select Case zaiFugo
                            Case 0

                            ' A start sets MasuSu to 1 and the write index to 1, and records where
                            ' the piece begins; yobiStr is F for digit 1 and H for digit 6.
                            Case 1, 6
                                mapLocal(jj).KnarabiIDA(jji) = .narabiIDA(cell)
                                mapLocal(jj).KnarabiIDVol(jji) = .narabiIDVol(cell)
                                ' Each start or middle adds its length plus RkudeHaba to
                                ' nagasaKei, while an end adds its length alone.
                                mapLocal(jj).nagasaKei += .narabiIDVol(cell) + defsGL.RkudeHaba
                                mapLocal(jj).ichiDepth = mapGR(menSiji).ichiMene

                                mapLocal(jj).ichiYokoNum = cell
                                mapLocal(jj).ichiTateNum = retsu
                                If zaiFugo = 1 Then
                                    mapLocal(jj).yobiStr = "F"
                                Else
                                    mapLocal(jj).yobiStr = "H"
                                End If
                                mapLocal(jj).TNobi = .narabiIDVol(cell)
                                mapLocal(jj).MasuSu = 1
                                jji = 1
                            Case 2, 7
                                mapLocal(jj).KnarabiIDA(jji) = .narabiIDA(cell)
                                mapLocal(jj).KnarabiIDVol(jji) = .narabiIDVol(cell)
                                mapLocal(jj).nagasaKei += .narabiIDVol(cell) + defsGL.RkudeHaba
                                mapLocal(jj).MasuSu += 1
                                jji += 1
                            Case 3, 8
                                mapLocal(jj).KnarabiIDA(jji) = .narabiIDA(cell)
                                mapLocal(jj).KnarabiIDVol(jji) = .narabiIDVol(cell)
                                ' An end stores its length as ENobi and closes the piece.
                                ' nagasaKey adds 5000000 for F pieces and 1000000 for H pieces, so
                                ' for the same total length an F key is 4000000 above an H key.
                                mapLocal(jj).ENobi = .narabiIDVol(cell)
                                mapLocal(jj).nagasaKei += .narabiIDVol(cell)
                                If mapLocal(jj).yobiStr = "F" Then
                                    mapLocal(jj).nagasaKey = mapLocal(jj).nagasaKei + 5000000
                                Else
                                    mapLocal(jj).nagasaKey = mapLocal(jj).nagasaKei + 1000000
                                End If
                                mapLocal(jj).ichiToshiNum = jj
                                mapLocal(jj).tateyoko = mapGR(menSiji).tateyoko
                                ' zaiMei is yobiStr, then MasuSu - 1, then TNobi and ENobi without
                                ' decimals. A row 12223 with end lengths 30 and 40 gives
                                ' F3(30,40), since the start sets MasuSu to 1 and the three
                                ' middles raise it to 4.
                                mapLocal(jj).zaiMei = mapLocal(jj).yobiStr & (mapLocal(jj).MasuSu - 1).ToString() & "(" & mapLocal(jj).TNobi.ToString("F0") & "," & mapLocal(jj).ENobi.ToString("F0") & ")" & "  "
                                ' The piece's arrays are cut to the cells actually written before
                                ' the next piece gets fresh buffers.
                                ReDim Preserve mapLocal(jj).KnarabiIDA(jji)
                                ReDim Preserve mapLocal(jj).KnarabiIDVol(jji)
                                jj += 1
                                jji = 0
                                ReDim mapLocal(jj).KnarabiIDA(100)
                                ReDim mapLocal(jj).KnarabiIDVol(100)

                            Case 4, 9
                                mapLocal(jj).KnarabiIDA(jji) = .narabiIDA(cell)
                                ' The joint's whole part, rounded by CInt, ends the current piece;
                                ' for 40.3 that is 40.
                                mapLocal(jj).KnarabiIDVol(jji) = CInt(.narabiIDVol(cell))
                                mapLocal(jj).ENobi = CInt(.narabiIDVol(cell))
                                mapLocal(jj).nagasaKei += CInt(.narabiIDVol(cell))
                                If mapLocal(jj).yobiStr = "F" Then
                                    mapLocal(jj).nagasaKey = mapLocal(jj).nagasaKei + 5000000
                                Else
                                    mapLocal(jj).nagasaKey = mapLocal(jj).nagasaKei + 1000000
                                End If
                                mapLocal(jj).ichiToshiNum = jj
                                mapLocal(jj).tateyoko = mapGR(menSiji).tateyoko

                                mapLocal(jj).zaiMei = mapLocal(jj).yobiStr & (mapLocal(jj).MasuSu - 1).ToString() & "(" & mapLocal(jj).TNobi.ToString("F0") & "," & mapLocal(jj).ENobi.ToString("F0") & ")" & "  "
                                ReDim Preserve mapLocal(jj).KnarabiIDA(jji)
                                ReDim Preserve mapLocal(jj).KnarabiIDVol(jji)

                                jj += 1
                                jji = 0
                                ReDim mapLocal(jj).KnarabiIDA(100)
                                ReDim mapLocal(jj).KnarabiIDVol(100)

                                mapLocal(jj).KnarabiIDA(jji) = .narabiIDA(cell)
                                ' The fraction times 100 starts the next piece, so 40.3 gives a
                                ' start length of 30, up to floating-point rounding; nagasaKei
                                ' also gets RkudeHaba, as for any start.
                                mapLocal(jj).KnarabiIDVol(jji) = ((.narabiIDVol(cell)) Mod 1) * 100
                                mapLocal(jj).TNobi = ((.narabiIDVol(cell)) Mod 1) * 100
                                mapLocal(jj).nagasaKei += ((.narabiIDVol(cell)) Mod 1) * 100 + defsGL.RkudeHaba
                                mapLocal(jj).ichiDepth = mapGR(menSiji).ichiMene
                                mapLocal(jj).ichiYokoNum = cell
                                mapLocal(jj).ichiTateNum = retsu
                                ' The new piece is F after a 4 and H after a 9.
                                If zaiFugo = 4 Then
                                    mapLocal(jj).yobiStr = "F"
                                Else
                                    mapLocal(jj).yobiStr = "H"
                                End If

                                mapLocal(jj).MasuSu += 1
                                jji += 1
                        End Select

                    End With

                Next
            Next

        Next
        ' The header gets the number of closed pieces, and the resize drops the slot of any piece
        ' left open.
        mapLocal(0).ichiToshiNum = jj - 1
        ReDim Preserve mapLocal(jj - 1)

        subGetHiroi = mapLocal

    End Function
    ''' <summary>
    ''' Prices each piece from kakakuL at index MasuSu - 1, using kakakuF for F pieces and kakakuH
    ''' for H pieces. Writes the totals into the header: TNobi holds the F sum, ENobi the H sum, and
    ''' Gaku both. Pieces with any other yobiStr are neither priced nor counted. The array is
    ''' changed in place and also returned.
    ''' </summary>
    Public Function subGetGaku(ByVal mapL() As mapM, ByVal kakakuL() As tankaM) As mapM()

        Dim toshi As Integer
        Dim gakuF As Integer = 0
        Dim gakuH As Integer = 0

        For toshi = 1 To mapL(0).ichiToshiNum

            If mapL(toshi).yobiStr = "F" Then
                ' A piece from row 12223 has MasuSu 4 and takes kakakuL(3); kakakuL needs an entry
                ' for every MasuSu - 1 that occurs.
                mapL(toshi).Gaku = kakakuL(mapL(toshi).MasuSu - 1).kakakuF
                gakuF += mapL(toshi).Gaku
            ElseIf mapL(toshi).yobiStr = "H" Then
                mapL(toshi).Gaku = kakakuL(mapL(toshi).MasuSu - 1).kakakuH
                gakuH += mapL(toshi).Gaku
            End If
        Next

        mapL(0).TNobi = gakuF
        mapL(0).ENobi = gakuH
        mapL(0).Gaku = gakuF + gakuH

        subGetGaku = mapL

    End Function
    ''' <summary>
    ''' Scans row RetuIchi of Mretu from cell 0 and returns the piece that contains cell ichi. It
    ''' rebuilds the piece's cells, lengths, total and key, and takes its price from kakakuGL.
    ''' Pieces that close before ichi is reached are discarded and the scan goes on. Once ichi has
    ''' been reached, the next end or joint returns the piece built so far, and a 0 returns at once.
    ''' </summary>
    Public Function get1Hon(ByVal Mretu As mapM, ByVal RetuIchi As Integer, ByVal ichi As Integer, ByRef Oneps As zentaiM, ByVal kihonS() As drawSQM) As mapM

        Dim mapRet As mapM
        Dim kanri As Integer
        Dim sw As Boolean = False
        Dim sw2 As Boolean = False
        Dim zaiFugo As Integer

        With mapRet
            ReDim .KnarabiIDA(200)
            ReDim .KnarabiIDVol(200)

            kanri = 0
            ' The scan is bounded by narabiiSu rather than the row's own narabiSu; set1stMap makes
            ' the two equal.
            For retu = 0 To Mretu.narabiiSu - 1
                If ichi = retu Then
                    sw2 = True
                End If

                With Mretu.retu(RetuIchi)
                    zaiFugo = Val(.narabiIDA(retu))

                    Select Case zaiFugo
                        Case 0
                            sw = False
                            ' A 0 at or after ichi returns whatever the scan holds at that point.
                            If sw2 Then Return mapRet

                        Case 1, 6
                            If zaiFugo = 1 Then
                                mapRet.yobiStr = "F"
                            ElseIf zaiFugo = 6 Then
                                mapRet.yobiStr = "H"
                            End If

                            mapRet.KnarabiIDA(kanri) = .narabiIDA(retu)
                            ' Start and middle lengths are stored with RkudeHaba already added,
                            ' whereas subGetHiroi keeps the bare length in KnarabiIDVol.
                            mapRet.KnarabiIDVol(kanri) = defsGL.RkudeHaba + .narabiIDVol(retu)
                            mapRet.nagasaKei += mapRet.KnarabiIDVol(kanri)

                            mapRet.TNobi = .narabiIDVol(retu)

                            mapRet.MasuSu += 1
                            kanri += 1
                            sw = True

                        Case 2, 7
                            If sw Then

                                mapRet.KnarabiIDA(kanri) = .narabiIDA(retu)
                                mapRet.KnarabiIDVol(kanri) = defsGL.RkudeHaba + .narabiIDVol(retu)
                                mapRet.nagasaKei += mapRet.KnarabiIDVol(kanri)
                                mapRet.MasuSu += 1
                                kanri += 1
                            End If
                        Case 3, 8
                            If sw Then

                                mapRet.KnarabiIDA(kanri) = .narabiIDA(retu)
                                mapRet.KnarabiIDVol(kanri) = .narabiIDVol(retu)
                                mapRet.nagasaKei += .narabiIDVol(retu)
                                If mapRet.yobiStr = "F" Then
                                    mapRet.nagasaKey = mapRet.nagasaKei + 5000000
                                    ' At this point kanri counts the start and the middles, so a
                                    ' piece 12223 is priced from kakakuGL(3), the same index
                                    ' subGetGaku reaches through MasuSu - 1.
                                    mapRet.Gaku = kakakuGL(kanri - 1).kakakuF
                                Else
                                    mapRet.nagasaKey = mapRet.nagasaKei + 1000000
                                    mapRet.Gaku = kakakuGL(kanri - 1).kakakuH

                                End If
                                ' Here MasuSu becomes kanri - 2, which is 2 for a piece 12223.
                                mapRet.MasuSu = kanri - 2
                                mapRet.ENobi = mapRet.KnarabiIDVol(kanri)

                                ' An end that closes before ichi resets the buffers, and the scan
                                ' continues.
                                If sw2 Then

                                    ReDim Preserve mapRet.KnarabiIDA(kanri)
                                    ReDim Preserve mapRet.KnarabiIDVol(kanri)
                                    Return mapRet

                                Else
                                    kanri = 0
                                    mapRet.Gaku = 0
                                    mapRet.nagasaKei = 0
                                    ReDim mapRet.KnarabiIDA(100)
                                    ReDim mapRet.KnarabiIDVol(100)

                                    sw = False
                                End If
                            End If

                        Case 4, 9
                            mapRet.KnarabiIDA(kanri) = .narabiIDA(retu)
                            mapRet.KnarabiIDVol(kanri) = CInt(.narabiIDVol(retu))
                            ' kakakuGL(kanri - 1) needs a start before the joint, so that kanri is
                            ' at least 1.
                            mapRet.Gaku = kakakuGL(kanri - 1).kakakuH
                            mapRet.nagasaKei += CInt(.narabiIDVol(retu))
                            If mapRet.yobiStr = "F" Then
                                mapRet.nagasaKey = mapRet.nagasaKei + 5000000
                                mapRet.Gaku = kakakuGL(kanri - 1).kakakuF
                            Else
                                mapRet.nagasaKey = mapRet.nagasaKei + 1000000
                                mapRet.Gaku = kakakuGL(kanri - 1).kakakuH
                            End If

                            mapRet.MasuSu = kanri - 2
                            mapRet.ENobi = mapRet.KnarabiIDVol(kanri)

                            If sw2 Then

                                ReDim Preserve mapRet.KnarabiIDA(kanri)
                                ReDim Preserve mapRet.KnarabiIDVol(kanri)

                                Return mapRet

                            Else
                                ' A joint that closes before ichi starts the next piece at once
                                ' from the fraction part: F after a 4 and H after a 9, with
                                ' RkudeHaba added as for any start.
                                kanri = 0
                                mapRet.MasuSu = 0
                                mapRet.Gaku = 0
                                mapRet.nagasaKei = 0
                                ReDim mapRet.KnarabiIDA(100)
                                ReDim mapRet.KnarabiIDVol(100)

                                If zaiFugo = 4 Then
                                    mapRet.yobiStr = "F"
                                ElseIf zaiFugo = 9 Then
                                    mapRet.yobiStr = "H"
                                End If

                                mapRet.KnarabiIDA(kanri) = .narabiIDA(retu)
                                mapRet.KnarabiIDVol(kanri) = defsGL.RkudeHaba + (.narabiIDVol(retu) Mod 1) * 100
                                mapRet.nagasaKei += mapRet.KnarabiIDVol(kanri)
                                mapRet.TNobi = (.narabiIDVol(retu) Mod 1) * 100
                                mapRet.MasuSu += 1
                                kanri += 1

                            End If
                    End Select

                End With
            Next
        End With
        ' Reached when the row ends without an earlier return; the arrays then keep their 201 or
        ' 101 slots.
        Return mapRet

    End Function
    ''' <summary>
    ''' Merges pieces with equal nagasaKey. The first piece with each key is copied in with its
    ''' position fields cleared; ichiYokoNum then counts the pieces, retuSu keeps the first piece's
    ''' Gaku, and Gaku sums all of them. The result is sorted by key in descending order with the
    ''' header at index 0. Up to 1000 distinct keys fit.
    ''' </summary>
    Public Function subSyukei(ByVal tempset() As mapM, ByVal switch As Integer) As mapM()

        Dim toshisyu As Integer
        Dim syukei(1000) As mapM
        Dim toshisuu As Integer
        Dim ic As Boolean
        Dim bubun As Integer = 0
        Dim jbn() As Integer

        For i As Integer = 1 To tempset(0).ichiToshiNum

            ic = False

            ' Linear search over the groups found so far; toshisuu starts at 0, so the first piece
            ' opens a group.
            For toshisyu = 1 To toshisuu


                If syukei(toshisyu).nagasaKey = tempset(i).nagasaKey Then

                    ic = True
                    bubun = toshisyu
                    Exit For

                End If
            Next

            If ic = False Then
                toshisuu = toshisuu + 1
                bubun = toshisuu
                syukei(bubun) = tempset(i)
                syukei(bubun).ichiToshiNum = bubun
                syukei(bubun).ichiDepth = 0
                syukei(bubun).ichiTateNum = 0
                syukei(bubun).ichiYokoNum = 0
                ' retuSu is reused to hold the first piece's Gaku, and Gaku is then restarted at 0
                ' for the sum.
                syukei(bubun).retuSu = syukei(bubun).Gaku
                syukei(bubun).Gaku = 0

            End If

            syukei(bubun).ichiYokoNum += 1

            syukei(bubun).Gaku += tempset(i).Gaku


        Next

        ReDim Preserve syukei(toshisuu)
        syukei(0).ichiToshiNum = toshisuu
        ReDim jbn(toshisuu)
        ' The header key 9999999 sorts the header last, and the reversal moves it back to index 0,
        ' which needs every real key to be below 9999999. With keys 5003000 and 1002000, the order
        ' becomes header, 5003000, 1002000.
        jbn(0) = 9999999
        For i = 1 To toshisuu
            jbn(i) = syukei(i).nagasaKey
        Next

        ' Array.Sort with a key array reorders syukei in step with jbn.
        Array.Sort(jbn, syukei)
        Array.Reverse(syukei)

        Return syukei

    End Function

    ''' <summary>
    ''' Copies oldm into newm, giving each row new narabiIDA and narabiIDVol arrays, so editing
    ''' those digits or lengths in newm leaves oldm unchanged. The other arrays inside each row,
    ''' such as narabiRecta and narabiIDVol2, are shared, because copying a structure copies only
    ''' the array reference. Row 0 is left empty. Fields not assigned here, including KnarabiIDA and
    ''' KnarabiIDVol, keep newm's previous values.
    ''' </summary>
    Public Sub mapsCopy(ByRef newm As mapM, oldm As mapM)

        Dim cell As Integer = 0
        newm.ichiToshiNum = oldm.ichiToshiNum
        newm.ichiYokoNum = oldm.ichiYokoNum
        newm.ichiTateNum = oldm.ichiTateNum
        newm.ichiDepth = oldm.ichiDepth
        newm.ichiMene = oldm.ichiMene
        If IsNothing(oldm.retu) = False Then
            ReDim newm.retu(oldm.retu.Length - 1)
            For cell = 1 To newm.retu.Length - 1
                newm.retu(cell) = oldm.retu(cell)
                ' Clone needs narabiIDA and narabiIDVol to be present on every row from 1 up.
                newm.retu(cell).narabiIDA = oldm.retu(cell).narabiIDA.Clone
                newm.retu(cell).narabiIDVol = oldm.retu(cell).narabiIDVol.Clone
                newm.retu(cell).narabiSu = oldm.retu(cell).narabiSu

            Next
        End If

        newm.retuSu = oldm.retuSu
        newm.MasuSu = oldm.MasuSu
        newm.tateyoko = oldm.tateyoko
        ' zaiban, narabiiSu, yobiStr and yobiStrS are copied only when KnarabiID is present, and
        ' in that case yobiStr and yobiStrS must not be Nothing.
        If IsNothing(oldm.KnarabiID) = False Then
            newm.KnarabiID = oldm.KnarabiID.Clone
            newm.zaiban = oldm.zaiban
            newm.narabiiSu = oldm.narabiiSu
            newm.yobiStr = oldm.yobiStr.Clone
            newm.yobiStrS = oldm.yobiStrS.Clone
        End If
        newm.nagasaKei = oldm.nagasaKei
        newm.nagasaKey = oldm.nagasaKey
        newm.Gaku = oldm.Gaku
        If IsNothing(oldm.zaiMei) = False Then
            newm.zaiMei = oldm.zaiMei.Clone
        End If
        newm.TNobi = oldm.TNobi
        newm.ENobi = oldm.ENobi

    End Sub
End Module
