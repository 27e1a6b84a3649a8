' Holds the program's shared settings, price table and layout state as module-level data, and
' starts the program. main shows a timed notice and stops if another process with the same name is
' running. It then reads the settings file "kude.def" through subLoadDefs, and after that the
' price file whose name that settings file supplies through subLoadTanka. Last, it opens FormTop
' modally and ends the process when that form closes. The order matters: subLoadTanka needs
' defsGL.tankaFL, and its "t" row overwrites the TkinGaku value that "#gaku" set.
Imports System.IO

Module Module1

    Public Versio As String = "6.0"
    Public bolDebug As Boolean = False
    ''' <summary>
    ''' main replaces this with the settings file's full path before subLoadDefs reads it.
    ''' </summary>
    Public fileDefG As String = "\"
    ''' <summary>
    ''' subLoadDefs fills the R-prefixed fields as Single and the D-prefixed fields as Integer, each
    ''' from a "#key, value" line; any key missing from the file leaves its field at zero or
    ''' Nothing. Only the six R fields decide defOK.
    ''' </summary>
    Public Structure defsM
        Public RcellHaba As Single
        Public RkudeHaba As Single
        Public RkudeHukasa As Single
        Public RzaiHaba As Single
        Public RzaiAtusa As Single
        Public RtanNobi As Single
        Public defOK As Boolean
        Public DcellHaba As Integer
        Public DkudeHaba As Integer
        Public DkudeHukasa As Integer
        Public DzaiHaba As Integer
        Public DZaiAstusa As Integer
        Public DtanbNobi As Integer
        Public TkinGaku As Integer
        Public Helpp As String
        Public jobOK As Boolean
        Public tobiT As Integer
        Public tobiY As Integer
        Public MaxHaba As Integer
        Public MaxTaka As Integer
        Public MaxOku As Integer
        Public prtEx As Integer
        Public prtEy As Integer
        Public Title As String
        Public Owne As String
        Public Adrss As String
        Public tell As String
        Public faxx As String
        Public tantou As String
        Public mail As String
        Public ZaiMaxnagasa As Integer
        Public ZaiOKnagasa As Integer
        Public Admin As Boolean
        Public tankaFL As String
        Public uDefFL As String


    End Structure

    Public Structure zentaiM
        Public sizeYokosu As Integer              '連結の個数
        Public sizeYokoAmari As Single
        Public sizeTatesu As Integer
        Public sizeTateAmari As Single
        Public sizeMenSu As Integer               '面数
        Public sunpoYokoSize As Single
        Public sunpoTateSize As Single
        Public sunpoOkuSize As Single
        Public sunpoOkuSu As Single
        Public sunpoOkuAmari As Single
        Public souSu As Integer                    '合計個数
        Public jobOK As Boolean   '正常全体
    End Structure
    Public Structure retuM
        Public narabiID As String
        Public narabiIDVol() As String
        Public narabiIDVol2() As String
        Public narabiIDA() As Char
        Public narabiLength As Integer
        Public narabiRecta() As Rectangle
        Public narabiSu As Integer
        Public Tnobi() As Single
        Public Enobi() As Single
        Public zaiBan As Integer
        Public zaiBanA() As Integer
        Public Gaku As Single
        Public zaiMei As String
    End Structure
    Public Structure mapM
        Public ichiToshiNum As Integer       'mapの左上からの位置 Toshi番号
        Public ichiYokoNum As Integer        'mapの左上からの位置 横番号
        Public ichiTateNum As Integer        '　左上からの竪番号
        Public ichiDepth As Integer          '　中味の奥行き
        Public ichiMene As Integer           '　中味 の面数

        Public retu() As retuM
        Public retuSu As Integer             '列数
        Public MasuSu As Integer             '全升数
        Public tateyoko As Byte              '左右のひと固まりの配り方 0横 1竪
        Public KnarabiID As String           ' ～のようなのタグ
        Public KnarabiIDA() As Char          ' ～のようなのタグ
        Public KnarabiIDVol() As Single      ' ～のようなのタグの値
        Public zaiban() As Integer
        Public narabiiSu As Integer
        Public nagasaKei As Single            '一連間数値
        Public nagasaKey As Single
        Public yobiStr As String
        Public yobiStrS As String
        Public Gaku As Single
        Public zaiMei As String
        Public TNobi As Single
        Public ENobi As Single

    End Structure
    Public Structure undoM
        Public zentaiU As zentaiM
        Public mapU() As mapM
        Public bango As Integer
        Public flg As Integer
        Public memo As String
        Public kaisu As Integer

    End Structure
    Public Structure tankaM
        Public bango As Integer
        Public Rline As String
        Public rArray() As String

        Public Headder As String
        Public Celsu As Integer
        Public kakakuF As Integer
        Public kakakuH As Integer
    End Structure
    Public Structure MainDefM
        Public strLine As String
        Public strArray() As String
        Public Header As String
        Public KWord As String
        Public ataiS As String
        Public Atai As Single
        Public comments As String
        Public flg1 As Integer
        Public flg2 As String

    End Structure
    ''' <summary>
    ''' These arrays are not sized here, so they stay Nothing until code elsewhere ReDims them.
    ''' </summary>
    Public mapGL() As mapM
    Public onePGL() As mapM
    Public zentaiGL As zentaiM
    Public comentGL As String = ""
    Public defsGL As defsM
    Public kakakuGL() As tankaM
    Public fNameGL As String = ""
    Public fFolderGL As String = ""
    Public settdefs() As MainDefM    '設定ファイルの各行の内容
    Public mainDef As String
    Public oncolorG As Color
    Public offcolorG As Color
    ''' <summary>
    ''' The bound is inclusive, so this holds four rectangles, indices 0 to 3.
    ''' </summary>
    Public DrawMK(3) As Rectangle
    Public kigen As String = "2021/08/01 　"
    Public inttateStartG As Integer = 0
    ''' <summary>
    ''' Both flag arrays have 10001 entries, indices 0 to 10000, all False at start.
    ''' </summary>
    Public clickedd(10000) As Boolean
    Public clickZaii(10000) As Boolean
    Sub main()
        ' A positive wait makes subDelay take its non-modal branch and return on its own; color
        ' index 2 selects the second of the three backgrounds.
        subDelay(2, 2, kigen + "　バージョンです。")
        ' The name lookup also returns this process, so an upper bound above 0 means at least two
        ' processes share the name.
        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("二重起動です。閉じてから再起動して下さい", vbExclamation)
            End
        End If
        Dim argus() As String = Environment.GetCommandLineArgs
        Dim pPath As String

        ' The first argument is joined to the file names without a separator, so it must end with
        ' a backslash: "D:\work\" gives "D:\work\kude.def".
        If argus.Length > 1 Then
            pPath = argus(1)
        Else
            pPath = ".\"
        End If
        mainDef = "kude.def"

        If System.IO.File.Exists(pPath & mainDef) Then
            fileDefG = pPath & mainDef
        Else
            MsgBox(" kude.def  定義ファイルがありません。中止します :" & mainDef, vbExclamation)
            End
        End If
        subLoadDefs(fileDefG)

        ' If the settings file has no "#tanka" line, tankaFL is Nothing and the path is just the
        ' folder. File.Exists returns False for a folder, so the program stops here.
        If System.IO.File.Exists(pPath & defsGL.tankaFL) Then
        Else
            MsgBox("単価定義ファイルがありません", vbExclamation, "error")
            End
        End If
        subLoadTanka(pPath & defsGL.tankaFL)

        comentGL = ""
        fNameGL = "kudejyu"
        Dim NewWindow As New FormTop()
        NewWindow.WindowState = System.Windows.Forms.FormWindowState.Normal
        ' ShowDialog blocks until FormTop closes, and then the process exits with code 0.
        NewWindow.ShowDialog()
        System.Environment.Exit(0)
        End
    End Sub


    ''' <summary>
    ''' Reads the settings file line by line in the system default encoding and fills defsGL and
    ''' bolDebug. Keys are matched case-sensitively, and an unknown key is ignored. A numeric key
    ''' whose value cannot be converted throws from CSng or CInt, and the rest of the file is not
    ''' read.
    ''' </summary>
    Public Sub subLoadDefs(FileDefS As String)

        Using sr As StreamReader = New StreamReader(FileDefS, System.Text.Encoding.Default)

        Do While sr.Peek() <> -1
            Dim readnow As String = sr.ReadLine
            Dim wArray() As String
            Dim firstWd As String


            ' Lines of 5 characters or fewer, and lines not starting with "#" or without a comma,
            ' are skipped. Only the text before the first comma and the text between the first and
            ' second commas are used, so a value containing a comma is cut at that comma.
            If readnow.Length > 5 Then
                ' Because the line contains a comma, Split returns at least two parts, so
                ' wArray(1) always exists.
                If Strings.Left(readnow, 1) = "#" And readnow.Contains(",") Then
                    wArray = readnow.Split(",")
                    ' Only the value is trimmed, so "#Title,  Plan" stores "Plan".
                    wArray(1) = Trim(wArray(1))
                    firstWd = Trim(wArray(0))
                    Select Case firstWd
                        Case "#cellW"
                            defsGL.RcellHaba = CSng(wArray(1))
                        Case "#kudeW"
                            defsGL.RkudeHaba = CSng(wArray(1))
                        Case "#kudeD"
                            defsGL.RkudeHukasa = CSng(wArray(1))
                        Case "#zaiW"
                            defsGL.RzaiHaba = CSng(wArray(1))
                        Case "#zaiT"
                            defsGL.RzaiAtusa = CSng(wArray(1))
                        Case "#tanbN"
                            defsGL.RtanNobi = CSng(wArray(1))

                        Case "#cellDW"
                            ' CSng runs before CInt, so a decimal value is rounded to the nearest
                            ' whole number: "12.4" becomes 12.
                            defsGL.DcellHaba = CInt(CSng(wArray(1)))
                        Case "#kudeDW"
                            defsGL.DkudeHaba = CInt(CSng(wArray(1)))
                        Case "#kudeDD"
                            defsGL.DkudeHukasa = CInt(CSng(wArray(1)))
                        Case "#zaiDW"
                            defsGL.DzaiHaba = CInt(CSng(wArray(1)))
                        Case "#ZzaiDT"
                            defsGL.DZaiAstusa = CInt(CSng(wArray(1)))
                        Case "#tanbDN"
                            defsGL.DtanbNobi = CInt(CSng(wArray(1)))

                        Case "#gaku"
                            defsGL.TkinGaku = CInt(wArray(1))

                        Case "#debug"
                            If CInt(wArray(1)) = 1 Then
                                bolDebug = True
                            Else
                                bolDebug = False
                            End If
                        Case "#help"
                            defsGL.Helpp = wArray(1)
                        Case "#tobiT"
                            defsGL.tobiT = CInt(wArray(1))

                        Case "#tobiY"
                            defsGL.tobiY = CInt(wArray(1))
                        Case "#MAXhaba"
                            defsGL.MaxHaba = CInt(wArray(1))
                        Case "#MAXtaka"
                            defsGL.MaxTaka = CInt(wArray(1))
                        Case "#MAXoku"
                            defsGL.MaxOku = CInt(wArray(1))
                        Case "#Title"
                            defsGL.Title = wArray(1)
                        Case "#Own"
                            defsGL.Owne = wArray(1)
                        Case "#Adres"
                            defsGL.Adrss = wArray(1)
                        Case "#Tel"
                            defsGL.tell = wArray(1)
                        Case "#Fax"
                            defsGL.faxx = wArray(1)
                        Case "#Tanto"
                            defsGL.tantou = wArray(1)
                        Case "#Mail"
                            defsGL.mail = wArray(1)
                        Case "#ZnagaMax"
                            defsGL.ZaiMaxnagasa = CInt(wArray(1))
                        Case "#ZnagaLim"
                            defsGL.ZaiOKnagasa = CInt(wArray(1))
                        Case "#admin"
                            ' Any value other than 1, such as 0 or 2, leaves Admin False.
                            defsGL.Admin = CInt(wArray(1)) = 1
                        Case "#tanka"
                            defsGL.tankaFL = wArray(1)
                        Case "#userDef"
                            defsGL.uDefFL = wArray(1)


                    End Select

                End If
            End If
        Loop

        sr.Close()
        End Using

        ' Each of the six R sizes must be at least 1. A missing key leaves 0, which also clears
        ' defOK.
        With defsGL
            .defOK = True
            If .RcellHaba < 1 Then .defOK = False
            If .RkudeHaba < 1 Then .defOK = False
            If .RkudeHukasa < 1 Then .defOK = False
            If .RzaiHaba < 1 Then .defOK = False
            If .RzaiAtusa < 1 Then .defOK = False
            If .RtanNobi < 1 Then .defOK = False
        End With

    End Sub
    ''' <summary>
    ''' Builds kakakuGL from the price file. An "f" row is stored at the index given by its second
    ''' field: the first field becomes Headder, the second Celsu, and the third and fourth kakakuF
    ''' and kakakuH. A "t" row sets TkinGaku from its third field. An "e" row trims the array. Only
    ''' lowercase first letters count, and rows of 4 characters or fewer are skipped.
    ''' </summary>
    Public Sub subLoadTanka(FileTanka As String)
        Dim lineAll() As String = subLineRead(FileTanka)
        Dim lineBuf As String = ""
        Dim wArray() As String
        Dim num As Integer = 0
        Dim cando As Integer = 0

        ' The bound is inclusive, giving 31 slots, indices 0 to 30; an "f" row numbered above 30
        ' throws. If the file has no "e" row, all 31 slots remain.
        ReDim kakakuGL(30)

        For Each lineBuf In lineAll
            If lineBuf.Length > 4 Then
                If Strings.Left(lineBuf, 1) = "f" Then

                    wArray = lineBuf.Split(",")
                    ' A later "f" row with the same number overwrites the earlier one in that
                    ' slot.
                    num = CInt(wArray(1))
                    With kakakuGL(num)
                        .bango = num
                        .Rline = lineBuf.Clone
                        .rArray = wArray.Clone
                        .Celsu = CInt(wArray(1))
                        .Headder = wArray(0).Clone
                        .kakakuF = CInt(wArray(2))
                        .kakakuH = CInt(wArray(3))
                    End With
                    ' cando tracks one more than the highest row number seen so far, so rows may
                    ' come in any order.
                    cando = Math.Max(cando, num + 1)
                ElseIf Strings.Left(lineBuf, 1) = "t" Then
                    wArray = lineBuf.Split(",")
                    num = CInt(wArray(1))
                    defsGL.TkinGaku = CInt(wArray(2))

                ElseIf Strings.Left(lineBuf, 1) = "e" Then
                    ' The array is cut after the highest-numbered row. For example, after three "f"
                    ' rows numbered 0, 1 and 5, entries 0 to 5 stay and 2 to 4 are empty.
                    ReDim Preserve kakakuGL(cando - 1)

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reads the whole file at once into one string per line, using the system default encoding. A
    ''' missing file throws instead of returning an empty array.
    ''' </summary>
    Public Function subLineRead(ByRef Fname As String) As String()
        subLineRead = IO.File.ReadAllLines(Fname, System.Text.Encoding.Default)
    End Function
    ''' <summary>
    ''' The existence check makes a missing file a no-op. Other failures from Delete, such as a
    ''' locked file, still throw.
    ''' </summary>
    Public Sub subDelFile(filename As String)
        If System.IO.File.Exists(filename) Then
            System.IO.File.Delete(filename)
        End If
    End Sub

    ''' <summary>
    ''' Shows FrmMSG with strMassage on one of three backgrounds. A wait of zero or less shows it
    ''' modally, so this call blocks until the user closes it. A positive wait shows it without
    ''' blocking, then closes it and returns.
    ''' </summary>
    Public Sub subDelay(waitTime As Single, intColor As Integer, strMassage As String)
        Dim fm As New FrmMSG
        ' Choose counts from 1: 1 gives the blue tint, 2 the orange and 3 the green. Any other
        ' index returns Nothing, which becomes an empty Color.
        Dim iro As Color = Choose(intColor, Color.FromArgb(192, 192, 255), Color.FromArgb(255, 224, 192), Color.FromArgb(192, 255, 192))
        fm.labmsg.BackColor = iro

        fm.labmsg.Text = strMassage

        If waitTime = 0 Then
            fm.BackColor = iro

            fm.ShowDialog()
        ElseIf waitTime < 0 Then
            fm.BackColor = iro

            fm.ShowDialog()
        Else
            fm.looptime = waitTime
            fm.BackColor = iro

            With fm
                ' Refresh paints the label at once, and DoEvents handles pending messages, so the
                ' text is visible before Close runs.
                .Show()
                .Refresh()
            End With
            Application.DoEvents()

            fm.Close()
            ' Mono ignores Close while another modal form holds the focus, so FrmMSG's wait in
            ' Closing does not run: wait here and take the form down.
            If Not fm.IsDisposed Then
                ' The wait is in seconds, so 2 sleeps for 2000 ms while the form stays on screen.
                Threading.Thread.Sleep(CInt(waitTime * 1000))
                fm.Dispose()
            End If
        End If
    End Sub
End Module
