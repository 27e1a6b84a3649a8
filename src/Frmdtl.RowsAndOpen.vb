' Resizes a grid model held in arrays of mapM faces, each with 1-based retu rows of 0-based cells
' coded as digit characters, and loads that model from a comma-separated file. subDecrese and
' subIncrese ask the user to confirm, change a count in zentaiGL, recompute the overall sizes from
' defsGL, then build and return a new face array with one row or one cell column removed or
' duplicated. subchkRetu then repairs the codes around the change and refreshes each row's
' narabiIDVol from kihonSqG, while retuDup gives duplicated rows their own arrays. subOpenFile
' fills a face array and zentaiGL from a chosen file. The resize routines read element 0 of a face
' array as the header whose ichiMene is the last face index.
Option Strict On
Imports System
Imports System.IO
Imports System.Text
Partial Public Class Frmdtl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new face array with one row or one cell column removed, chosen by linkOn(selNum):
    ''' retuBango names the row (1-based) or cell (0-based) and tateyoko the orientation. It returns
    ''' mapOn itself when the current view is EnumGamen.Tate or the user cancels; otherwise it also
    ''' lowers a count in zentaiGL, so it changes shared state as well as building the result.
    ''' </summary>
    Private Function subDecrese(ByVal mapOn() As mapM, ByVal linkOn() As linkMM, ByVal selNum As Integer) As mapM()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim subi As Integer
        Dim subj As Integer
        Dim retu As Integer

        retu = linkOn(selNum).menBango
        Dim retuU As Integer = linkOn(selNum).retuBango
        Dim tateyokoU As Integer = linkOn(selNum).tateyoko

        Dim n As Integer = 0
        ' The early exit reads the global LinkG(selectNumG), not the linkOn and selNum arguments.
        If LinkG(selectNumG).GamenBetu = EnumGamen.Tate Then
            subDecrese = mapOn

            Exit Function
        End If
        Dim hayari As Integer
        ' Choose below then picks the second label for a Tate selection and the third for any
        ' other.
        If tateyokoU = EnumTateyoko.Tate Then
            hayari = 2
        Else
            hayari = 3
        End If
        ' Cancelling leaves every count and the array untouched; the hint then tells the user
        ' which shape to click for a face, row or column selection.
        If MsgBox(CStr(Choose(hayari, "面数", "横数", "縦数")) & "　を減らします。　", MsgBoxStyle.OkCancel, "確認") = MsgBoxResult.Cancel Then
            MsgBox("面選択は、側面図形を、縦、横は正面図形をクリックしてください", MsgBoxStyle.Information)
            subDecrese = mapOn
            Exit Function
        End If
        If LinkG(selectNumG).GamenBetu <> EnumGamen.Tate Then
            ' A Tate selection lowers the horizontal count sizeYokosu and any other lowers
            ' sizeTatesu, the same crossing that subIncrese uses.
            If tateyokoU = EnumTateyoko.Tate Then
                zentaiGL.sizeYokosu -= 1
            Else
                zentaiGL.sizeTatesu -= 1
            End If
        End If
        ' Each size is count times (RcellHaba + RzaiAtusa), plus one RzaiAtusa and two RtanNobi;
        ' e.g. a count of 3, RcellHaba 10, RzaiAtusa 2 and RtanNobi 5 gives 3*12+2+10 = 48. Depth
        ' is sunpoOkuSu times (2*RzaiHaba - 4*RkudeHukasa).
        If zentaiGL.jobOK Then
            zentaiGL.sunpoYokoSize = zentaiGL.sizeYokosu * (defsGL.RcellHaba + defsGL.RzaiAtusa) + defsGL.RzaiAtusa + defsGL.RtanNobi * 2
            zentaiGL.sunpoTateSize = zentaiGL.sizeTatesu * (defsGL.RcellHaba + defsGL.RzaiAtusa) + defsGL.RzaiAtusa + defsGL.RtanNobi * 2
            zentaiGL.sunpoOkuSize = zentaiGL.sunpoOkuSu * (defsGL.RzaiHaba * 2 - defsGL.RkudeHukasa * 4)
        End If
        If hayari = 1 Then
            Dim mapped(mapOn.Length - 1) As mapM
            For i = 0 To mapOn(0).ichiMene
                mapsCopy(mapped(n), mapOn(i))

                If i <> retu Then
                    n += 1
                End If
            Next i
            mapped(0).ichiMene = (n - 1)
            mapped(0).ichiToshiNum = (n - 1)
            subDecrese = mapped
        Else
            ' Faces 1..ichiMene are rebuilt. mapM values are copied by assignment, but their array
            ' fields still point at mapOn's arrays, which is why both branches allocate fresh
            ' arrays before writing.
            Dim mapped(mapOn(0).ichiMene) As mapM
            mapped(0) = mapOn(0)
            For i = 1 To mapOn(0).ichiMene
                mapped(i) = mapOn(i)
                ' Faces of the selected orientation lose row retuU. Example: retuSu 4 and retuU 2
                ' copy rows 1, 3, 4 into slots 1, 2, 3; slot 0 of retu stays default because rows
                ' are numbered from 1.
                If mapOn(i).tateyoko = tateyokoU Then
                    mapped(i).retuSu = mapOn(i).retuSu - 1
                    ReDim mapped(i).retu(mapped(i).retuSu)
                    subj = 1
                    For j = 1 To mapOn(i).retuSu
                        If retuU <> j Then
                            mapped(i).retu(subj) = mapOn(i).retu(j)
                            subj += 1
                        End If
                        ' narabiiSu comes from the old first row, even when that row is the one
                        ' removed.
                        If j = 1 Then
                            mapped(i).narabiiSu = mapOn(i).retu(j).narabiSu
                        End If
                    Next j

                Else
                    ' Clone copies the row values, but each row's inner arrays stay shared with
                    ' mapOn until the ReDims below replace them.
                    mapped(i).retu = CType(mapOn(i).retu.Clone(), retuM())
                    For j = 1 To mapOn(i).retuSu
                        ' Other faces lose cell retuU from every row, here compared with the
                        ' 0-based index k. Example: narabiIDA "1223" with retuU 1 keeps cells 0,
                        ' 2, 3 and gives "123". narabiiSu ends as the last row's new narabiSu.
                        mapped(i).retu(j).narabiLength = mapOn(i).retu(j).narabiLength - 1
                        mapped(i).retu(j).narabiSu = mapOn(i).retu(j).narabiSu - 1
                        mapped(i).narabiiSu = mapped(i).retu(j).narabiSu

                        ' Each array gets narabiSu entries; narabiRecta keeps the array it shares
                        ' with mapOn.
                        ReDim mapped(i).retu(j).narabiIDA(mapped(i).retu(j).narabiSu - 1)
                        ReDim mapped(i).retu(j).Tnobi(mapped(i).retu(j).narabiSu - 1)
                        ReDim mapped(i).retu(j).Enobi(mapped(i).retu(j).narabiSu - 1)
                        ReDim mapped(i).retu(j).narabiIDVol(mapped(i).retu(j).narabiSu - 1)
                        ReDim mapped(i).retu(j).narabiIDVol2(mapped(i).retu(j).narabiSu - 1)
                        subi = 0
                        For k = 0 To mapOn(i).retu(j).narabiLength - 1
                            If retuU <> k Then
                                ' If retuU matches no index, nothing is skipped, and this bound
                                ' drops the last cell instead of overrunning.
                                If subi < mapped(i).retu(j).narabiIDA.Length Then
                                    mapped(i).retu(j).narabiIDA(subi) = mapOn(i).retu(j).narabiIDA(k)
                                    mapped(i).retu(j).Tnobi(subi) = mapOn(i).retu(j).Tnobi(k)
                                    mapped(i).retu(j).Enobi(subi) = mapOn(i).retu(j).Enobi(k)
                                    mapped(i).retu(j).narabiIDVol(subi) = mapOn(i).retu(j).narabiIDVol(k)
                                    mapped(i).retu(j).narabiIDVol2(subi) = mapOn(i).retu(j).narabiIDVol2(k)
                                    subi += 1
                                End If
                            End If
                        Next k

                        ' subchkRetu repairs the codes beside the gap and refreshes narabiIDVol;
                        ' narabiID is then rebuilt from the repaired chars so the string and the
                        ' array agree.
                        mapped(i).retu(j) = subchkRetu(mapped(i).retu(j), 1)
                        mapped(i).retu(j).narabiID = New String(mapped(i).retu(j).narabiIDA)
                    Next j
                End If
            Next i
            subDecrese = mapped
        End If
    End Function
    ''' <summary>
    ''' Mirror of subDecrese: duplicates the selected row, or the selected cell in every row of the
    ''' other orientation, placing the copy right after the original. It also writes the new count
    ''' into the global mapGL(0), not only into the returned array.
    ''' </summary>
    Private Function subIncrese(ByVal mapOn() As mapM, ByVal linkOn() As linkMM, ByVal selNum As Integer) As mapM()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim subi As Integer
        Dim subj As Integer
        Dim retu As Integer

        retu = linkOn(selNum).menBango
        Dim retuU As Integer = linkOn(selNum).retuBango
        Dim tateyokoU As Integer = linkOn(selNum).tateyoko

        Dim n As Integer = 0
        If LinkG(selectNumG).GamenBetu = EnumGamen.Tate Then
            subIncrese = mapOn
            Exit Function
        End If
        Dim hayari As Integer
        If tateyokoU = EnumTateyoko.Tate Then
            hayari = 2
        Else
            hayari = 3
        End If
        ' Confirmation mirrors subDecrese, with the second label for a Tate selection and the
        ' third otherwise.
        If MsgBox(CStr(Choose(hayari, "面数", "横巾", "縦高さ")) & "　を増やします。　", MsgBoxStyle.OkCancel, "確認") = MsgBoxResult.Cancel Then
            MsgBox("面選択は、側面図形を、縦、横は正面図形をクリックしてください", MsgBoxStyle.Information)
            subIncrese = mapOn
            Exit Function
        End If
        If LinkG(selectNumG).GamenBetu <> EnumGamen.Tate Then
            If tateyokoU = EnumTateyoko.Tate Then
                zentaiGL.sizeYokosu += 1
                mapGL(0).ichiTateNum = zentaiGL.sizeYokosu
            Else
                zentaiGL.sizeTatesu += 1
                mapGL(0).ichiYokoNum = zentaiGL.sizeTatesu
            End If
        End If
        If zentaiGL.jobOK Then
            zentaiGL.sunpoYokoSize = zentaiGL.sizeYokosu * (defsGL.RcellHaba + defsGL.RzaiAtusa) + defsGL.RzaiAtusa + defsGL.RtanNobi * 2
            zentaiGL.sunpoTateSize = zentaiGL.sizeTatesu * (defsGL.RcellHaba + defsGL.RzaiAtusa) + defsGL.RzaiAtusa + defsGL.RtanNobi * 2
            zentaiGL.sunpoOkuSize = zentaiGL.sunpoOkuSu * (defsGL.RzaiHaba * 2 - defsGL.RkudeHukasa * 4)
        End If
        Dim mapped(mapOn(0).ichiMene) As mapM

        n = 0
        ' mapsCopy fills each slot before the orientation test, so fields not changed below keep
        ' mapOn's values.
        mapsCopy(mapped(0), mapOn(0))

        For i = 1 To mapOn(0).ichiMene
            mapsCopy(mapped(i), mapOn(i))
            ' Example: retuSu 3 and retuU 2 give rows 1, 2, a copy of 2, and 3 in slots 1 to 4.
            ' retuDup clones the arrays, so later edits to the duplicate leave the original row
            ' alone. narabiiSu is refreshed only when a row is duplicated.
            If mapOn(i).tateyoko = tateyokoU Then
                mapped(i).retuSu = mapOn(i).retuSu + 1
                n = mapped(i).retuSu
                ReDim mapped(i).retu(n)
                subj = 1
                For j = 1 To mapOn(i).retuSu
                    retuDup(mapped(i).retu(subj), mapOn(i).retu(j))
                    subj += 1
                    If retuU = j Then

                        retuDup(mapped(i).retu(subj), mapOn(i).retu(j))
                        mapped(i).narabiiSu = mapped(i).retu(1).narabiSu

                        subj += 1
                    End If
                Next j
            Else
                For j = 1 To mapOn(i).retuSu

                    ' Each array gets narabiSu + 1 entries, room for the one extra cell.
                    ReDim mapped(i).retu(j).narabiIDA(mapOn(i).retu(j).narabiSu)
                    ReDim mapped(i).retu(j).Tnobi(mapOn(i).retu(j).narabiSu)
                    ReDim mapped(i).retu(j).Enobi(mapOn(i).retu(j).narabiSu)
                    ReDim mapped(i).retu(j).narabiIDVol(mapOn(i).retu(j).narabiSu)
                    ReDim mapped(i).retu(j).narabiIDVol2(mapOn(i).retu(j).narabiSu)
                    mapped(i).retu(j).narabiLength = mapOn(i).retu(j).narabiLength + 1
                    mapped(i).retu(j).narabiSu = mapOn(i).retu(j).narabiSu + 1
                    If j = 1 Then
                        mapped(i).narabiiSu = mapped(i).retu(j).narabiSu
                    End If
                    subi = 0
                    ' Every cell is copied, and cell retuU is written again into the next slot.
                    ' Example: "123" with retuU 1 becomes "1223" before subchkRetu adjusts the
                    ' codes around the copy.
                    For k = 0 To mapOn(i).retu(j).narabiLength - 1
                        mapped(i).retu(j).narabiIDA(subi) = mapOn(i).retu(j).narabiIDA(k)
                        mapped(i).retu(j).Tnobi(subi) = mapOn(i).retu(j).Tnobi(k)
                        mapped(i).retu(j).Enobi(subi) = mapOn(i).retu(j).Enobi(k)
                        mapped(i).retu(j).narabiIDVol(subi) = mapOn(i).retu(j).narabiIDVol(k)
                        mapped(i).retu(j).narabiIDVol2(subi) = mapOn(i).retu(j).narabiIDVol2(k)
                        subi += 1
                        If retuU = k Then
                            mapped(i).retu(j).narabiIDA(subi) = mapOn(i).retu(j).narabiIDA(k)
                            mapped(i).retu(j).Tnobi(subi) = mapOn(i).retu(j).Tnobi(k)
                            mapped(i).retu(j).Enobi(subi) = mapOn(i).retu(j).Enobi(k)
                            mapped(i).retu(j).narabiIDVol(subi) = mapOn(i).retu(j).narabiIDVol(k)
                            mapped(i).retu(j).narabiIDVol2(subi) = mapOn(i).retu(j).narabiIDVol2(k)

                            subi += 1
                        End If
                    Next k

                    mapped(i).retu(j) = subchkRetu(mapped(i).retu(j), 1)
                    mapped(i).retu(j).narabiID = New String(mapped(i).retu(j).narabiIDA)
                Next j
            End If
        Next i
        subIncrese = mapped
    End Function

    ''' <summary>
    ''' The arrays are cloned, so later edits to nRetu leave oRetu alone. zaiBan, zaiBanA and zaiMei
    ''' are copied only when oRetu holds a value there; otherwise nRetu keeps Nothing.
    ''' </summary>
    Private Sub retuDup(ByRef nRetu As retuM, _
                                  ByVal oRetu As retuM)

        ' Clone is called on Enobi, narabiIDA, narabiIDVol, narabiIDVol2, narabiRecta and Tnobi
        ' with no Nothing check, so oRetu must have all six allocated.
        nRetu.Enobi = CType(oRetu.Enobi.Clone(), Single())
        nRetu.Gaku = oRetu.Gaku
        nRetu.narabiID = oRetu.narabiID
        nRetu.narabiIDA = CType(oRetu.narabiIDA.Clone(), Char())
        nRetu.narabiIDVol = CType(oRetu.narabiIDVol.Clone(), String())
        nRetu.narabiIDVol2 = CType(oRetu.narabiIDVol2.Clone(), String())
        nRetu.narabiLength = oRetu.narabiLength
        nRetu.narabiRecta = CType(oRetu.narabiRecta.Clone(), Rectangle())
        nRetu.narabiSu = oRetu.narabiSu
        nRetu.Tnobi = CType(oRetu.Tnobi.Clone(), Single())
        If IsNothing(oRetu.zaiBan) = False Then nRetu.zaiBan = oRetu.zaiBan
        If IsNothing(oRetu.zaiBanA) = False Then nRetu.zaiBanA = CType(oRetu.zaiBanA.Clone(), Integer())
        If IsNothing(oRetu.zaiMei) = False Then nRetu.zaiMei = oRetu.zaiMei

    End Sub

    ''' <summary>
    ''' Rewrites the digit codes in narabiIDA so each cell agrees with its neighbours, then sets
    ''' narabiIDVol for the first narabiSu cells. nara is ByRef and is also returned, and both
    ''' callers store the result back into the same row.
    ''' </summary>
    Private Function subchkRetu(ByRef nara As retuM, _
                                ByVal buttFLG As Integer) As retuM
        Dim i As Integer
        For i = 0 To nara.narabiIDA.Length - 1

            ' Checks run in sequence on the same position and see each other's changes. Against
            ' the previous cell: a 0 turns a preceding 2, 4, 6 or 9 into 3; a 2 after 0 becomes 1;
            ' a 1 after 1 becomes 2; a 7 after 0 becomes 6; a 6 after 6 becomes 7; an 8 after 8
            ' turns the previous cell into 7.
            If i > 0 Then
                If nara.narabiIDA(i) = "0"c Then
                    Select Case nara.narabiIDA(i - 1)
                        Case "2"c
                            nara.narabiIDA(i - 1) = "3"c
                        Case "4"c
                            nara.narabiIDA(i - 1) = "3"c
                        Case "6"c
                            nara.narabiIDA(i - 1) = "3"c
                        Case "9"c
                            nara.narabiIDA(i - 1) = "3"c


                    End Select
                End If
                If nara.narabiIDA(i) = "2"c Then
                    If nara.narabiIDA(i - 1) = "0"c Then nara.narabiIDA(i) = "1"c
                End If
                If nara.narabiIDA(i) = "1"c Then
                    If nara.narabiIDA(i - 1) = "1"c Then nara.narabiIDA(i) = "2"c
                End If
                If nara.narabiIDA(i) = "3"c Then
                    If nara.narabiIDA(i - 1) = "3"c Then nara.narabiIDA(1) = "2"c
                End If
                If nara.narabiIDA(i) = "7"c Then
                    If nara.narabiIDA(i - 1) = "0"c Then nara.narabiIDA(i) = "6"c
                End If
                If nara.narabiIDA(i) = "6"c Then
                    If nara.narabiIDA(i - 1) = "6"c Then nara.narabiIDA(i) = "7"c
                End If
                If nara.narabiIDA(i) = "8"c Then
                    If nara.narabiIDA(i - 1) = "8"c Then nara.narabiIDA(i - 1) = "7"c
                End If
            End If

            ' Against the next cell: a 0 turns a following 2 or 4 into 1 and a following 7 or 9
            ' into 6; a 2 before 0 becomes 3; a 1 before 1 makes the next cell 2; a 3 before 3
            ' becomes 2; a 6 before 6 or an 8 before 8 becomes 7. Example: "0220" becomes "0120"
            ' at i = 0, then "0130" at i = 2.
            If i < nara.narabiIDA.Length - 1 Then

                If nara.narabiIDA(i) = "0"c Then
                    Select Case nara.narabiIDA(i + 1)
                        Case "2"c
                            nara.narabiIDA(i + 1) = "1"c
                        Case "4"c
                            nara.narabiIDA(i + 1) = "1"c
                        Case "7"c
                            nara.narabiIDA(i + 1) = "6"c
                        Case "9"c
                            nara.narabiIDA(i + 1) = "6"c


                    End Select
                    End If
                If nara.narabiIDA(i) = "2"c Then
                    If nara.narabiIDA(i + 1) = "0"c Then nara.narabiIDA(i) = "3"c
                End If
                If nara.narabiIDA(i) = "1"c Then
                    If nara.narabiIDA(i + 1) = "1"c Then nara.narabiIDA(i + 1) = "2"c
                End If
                If nara.narabiIDA(i) = "3"c Then
                    If nara.narabiIDA(i + 1) = "3"c Then nara.narabiIDA(i) = "2"c
                End If
                If nara.narabiIDA(i) = "6"c Then
                    If nara.narabiIDA(i + 1) = "6"c Then nara.narabiIDA(i) = "7"c
                End If
                If nara.narabiIDA(i) = "8"c Then
                    If nara.narabiIDA(i + 1) = "8"c Then nara.narabiIDA(i) = "7"c

                End If
            End If
        Next
        ' Codes 1, 3, 6 and 8 take kihonSqG(1).Tnobi, codes 2 and 7 take kihonSqG(2).Tnobi, and 0
        ' or any other code takes kihonSqG(0).Tnobi, stored as text. narabiIDVol2 is left as it
        ' was, and both narabiIDA and narabiIDVol need at least narabiSu entries.
        For i = 0 To nara.narabiSu - 1

            Select Case nara.narabiIDA(i)

                Case "0"c
                    nara.narabiIDVol(i) = kihonSqG(0).Tnobi.ToString()
                Case "1"c, "3"c, "6"c, "8"c
                    nara.narabiIDVol(i) = kihonSqG(1).Tnobi.ToString()

                Case "2"c, "7"c
                    nara.narabiIDVol(i) = kihonSqG(2).Tnobi.ToString()

                Case Else
                    nara.narabiIDVol(i) = kihonSqG(0).Tnobi.ToString()

            End Select
        Next
        subchkRetu = nara

    End Function
   
    ''' <summary>
    ''' Lets the user pick a file, then rebuilds mapO and the zentaiGL settings from its
    ''' comma-separated records. Returns 0 on cancel, leaving mapO and the file-name globals
    ''' untouched, and 1 after loading.
    ''' </summary>
    Private Function subOpenFile(ByRef mapO() As mapM) As Integer

        Dim oneLine As String
        Dim oneLineB() As String
        Dim nFFF As String

        Dim judg As String
        Dim mapNo As Integer
        Dim toshiNo As Integer

        With Me.OpenDlog1
            .FileName = fNameGL
            .InitialDirectory = savePathG
            .DefaultExt = "qde"
            .Filter = "kude files (*.qde)|*.qde|All files (*.*)|*.*"

            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return 0
            nFFF = .FileName()

            ' The name globals change before the file is read, so a failed read still leaves them
            ' pointing at the chosen file.
            fNameGL = Path.GetFileNameWithoutExtension(.FileName())
            fFolderGL = Path.GetDirectoryName(.FileName())
        End With
        ' Text fields are decoded with the platform's default encoding.
        Dim readL() As String = File.ReadAllLines(nFFF, Encoding.Default)
        ' Room for 1001 faces; the array is trimmed to the faces actually read once the loop ends.
        ReDim mapO(1000)
        mapNo = -1
        For Each oneLine In readL
            ' Fields are split on every comma with no quoting, and the first field picks the
            ' record kind; kinds other than 0, 1, 2 and 4 are skipped. A field that CInt, CSng or
            ' CByte cannot convert throws.
            oneLineB = oneLine.Split(","c)
            judg = oneLineB(0)
            Select Case judg
                Case "0"
                    With zentaiGL
                        .sizeMenSu = CInt(oneLineB(1))
                        .sizeTateAmari = CSng(oneLineB(2))
                        .sizeTatesu = CInt(oneLineB(3))
                        .sizeYokoAmari = CSng(oneLineB(4))
                        .sizeYokosu = CInt(oneLineB(5))
                        .souSu = CInt(oneLineB(6))
                        .sunpoOkuAmari = CSng(oneLineB(7))
                        .sunpoOkuSize = CSng(oneLineB(8))
                        .sunpoOkuSu = CSng(oneLineB(9))
                        .sunpoTateSize = CSng(oneLineB(10))
                        .sunpoYokoSize = CSng(oneLineB(11))
                        ' comentGL gets field 12 alone, so a comment containing a comma keeps only
                        ' the text before it.
                        comentGL = oneLineB(12)
                    End With
                Case "1"
                    ' Each "1" record starts a new face and resets the row counter, so "2" and "4"
                    ' records belong to the last "1" before them; one appearing before any "1"
                    ' would index mapO(-1).
                    mapNo += 1
                    toshiNo = 0
                    With mapO(mapNo)
                        .ichiToshiNum = CInt(oneLineB(1))
                        .ichiYokoNum = CInt(oneLineB(2))
                        .ichiTateNum = CInt(oneLineB(3))
                        .ichiDepth = CInt(oneLineB(4))
                        .ichiMene = CInt(oneLineB(5))
                        .retuSu = CInt(oneLineB(6))
                        .MasuSu = CInt(oneLineB(7))

                        ' Field 8 is not read. The face's row count also resets sizeYokosu (Tate)
                        ' or sizeTatesu (other) to retuSu + 1, overriding the "0" record; the last
                        ' face of each orientation wins.
                        .tateyoko = CByte(oneLineB(9))
                        .narabiiSu = .MasuSu
                        If .tateyoko = EnumTateyoko.Tate Then
                            zentaiGL.sizeYokosu = .retuSu + 1
                        Else
                            zentaiGL.sizeTatesu = .retuSu + 1
                        End If
                        ' retu gets upper bound retuSu, and rows fill from index 1.
                        ReDim .retu(.retuSu)

                    End With
                Case "2"
                    toshiNo += 1
                    With mapO(mapNo)
                        ' narabiLength from field 3 is replaced at once by the length of the code
                        ' string in field 4, and the per-cell arrays are sized to that length.
                        ' retuSu ends as the count of rows read.
                        .retu(toshiNo).narabiSu = CInt(oneLineB(2))
                        .retu(toshiNo).narabiLength = CInt(oneLineB(3))
                        .retu(toshiNo).narabiID = oneLineB(4)
                        .retu(toshiNo).narabiIDA = .retu(toshiNo).narabiID.ToCharArray()
                        .retu(toshiNo).narabiLength = .retu(toshiNo).narabiIDA.Length
                        .retuSu = toshiNo
                        If toshiNo = 1 Then .narabiiSu = .retu(toshiNo).narabiSu
                        ReDim .retu(toshiNo).narabiRecta(.retu(toshiNo).narabiIDA.Length - 1)
                        ReDim .retu(toshiNo).Tnobi(.retu(toshiNo).narabiIDA.Length - 1)
                        ReDim .retu(toshiNo).Enobi(.retu(toshiNo).narabiIDA.Length - 1)
                        ReDim .retu(toshiNo).narabiIDVol(.retu(toshiNo).narabiIDA.Length - 1)
                        ReDim .retu(toshiNo).narabiIDVol2(.retu(toshiNo).narabiIDA.Length - 1)
                    End With
                Case "4"
                    Dim i As Integer
                    With mapO(mapNo).retu(toshiNo)
                        ' The same fields 1..narabiSu go into both narabiIDVol and narabiIDVol2,
                        ' each parsed as Single and turned back into text, so "1.50" is stored as
                        ' "1.5".
                        For i = 0 To mapO(mapNo).retu(toshiNo).narabiSu - 1

                            mapO(mapNo).retu(toshiNo).narabiIDVol(i) = CType(CSng(oneLineB(i + 1)), String)

                        Next

                        For i = 0 To mapO(mapNo).retu(toshiNo).narabiSu - 1
                            mapO(mapNo).retu(toshiNo).narabiIDVol2(i) = CType(CSng(oneLineB(i + 1)), String)
                        Next
                    End With
            End Select

        Next
        ' Keeps mapNo + 1 faces; with no "1" record mapNo stays -1 and the array becomes empty.
        ReDim Preserve mapO(mapNo)
        ' The first face says which way the design starts, as set1stMap gave it from 開始.
        inttateStartG = 1 - mapO(1).tateyoko
        Return 1
    End Function

    ''' <summary>
    ''' Runs on every resize of the form; its body is empty, so resizing changes no model data.
    ''' </summary>
    Private Sub Frmdtl_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged

    End Sub

End Class
