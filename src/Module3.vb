''' <summary>
''' Builds fixed print-layout tables and label strings, and reads and rewrites the comma-separated
''' definition file whose path is in mainDef. The setPrt functions fill module-level arrays and
''' return those arrays themselves, so the caller and the module share one array until the next call
''' ReDims the field to a new one. loadMainDef parses the file into MainDefM records and keeps the
''' entry count in element 0. It flags keywords that also appear in the built-in table from setUser.
''' resave takes a table in that same shape, copies the old file to a .bak path and writes the
''' entries back.
''' </summary>
Module Module3

    ''ﾃﾞｰﾀﾊﾟｯﾄ
    Public prtSdata() As String
    ''' <summary>
    ''' Filled by setPrtL with line records; slots after the last filled index stay Nothing.
    ''' </summary>
    Public prtLdata() As String
    ''' <summary>
    ''' Filled by setPrtN; only slot 0 ever gets a value.
    ''' </summary>
    Public prtNdata() As String
    ''印刷データ配列
    Public dataPG() As String

    Public Function setPrtSG() As String()
        ' ReDim without Preserve makes a fresh 11-slot array on each call, so the earlier contents
        ' are dropped, while a caller that kept the old array still holds its old reference.
        ReDim prtSdata(10)
        ' Entry 0 is a header record whose first field, 10, equals the last index filled below; it
        ' also carries a font name and size.
        prtSdata(0) = "10,0,20,MS UI Gothic, 11.25,1行目は、シフト量ｘｙ"
        ' Each body record is x,y,text: x stays 60 and y steps by 20, from 20 at index 1 to 200 at
        ' index 10, and records from index 4 on have an empty text field.
        prtSdata(1) = "60,20,kanri"
        prtSdata(2) = "60,40,niti"
        prtSdata(3) = "60,60,()"
        prtSdata(4) = "60,80,"
        prtSdata(5) = "60,100,"
        prtSdata(6) = "60,120,"
        prtSdata(7) = "60,140,"
        prtSdata(8) = "60,160,"
        prtSdata(9) = "60,180,"
        prtSdata(10) = "60,200,"
        Return prtSdata
    End Function
    ''' <summary>
    ''' Builds the same eleven records into the same prtSdata field as setPrtSG, so calling either
    ''' one replaces the array the other produced.
    ''' </summary>
    Public Function setPrtSG2() As String()
        ReDim prtSdata(10)
        prtSdata(0) = "10,0,20,MS UI Gothic, 11.25,1行目は、シフト量ｘｙ"
        prtSdata(1) = "60,20,kanri"
        prtSdata(2) = "60,40,niti"
        prtSdata(3) = "60,60,()"
        prtSdata(4) = "60,80,"
        prtSdata(5) = "60,100,"
        prtSdata(6) = "60,120,"
        prtSdata(7) = "60,140,"
        prtSdata(8) = "60,160,"
        prtSdata(9) = "60,180,"
        prtSdata(10) = "60,200,"
        Return prtSdata
    End Function
    Public Function setPrtN() As String()
        ' Two slots are allocated but only slot 0 is set, so slot 1 is Nothing in the returned
        ' array.
        ReDim prtNdata(1)
        prtNdata(0) = "3,60,200,MS UI Gothic, 11.25"
        Return prtNdata
    End Function

    Public Function setPrtL() As String()

        ' The array has 101 slots, but only indexes 0 to 51 are filled, so any reader that walks
        ' the full array meets Nothing from 52 on; the header's first field, 51, equals that last
        ' filled index.
        ReDim prtLdata(100)
        prtLdata(0) = "51,30,200,1行目は、シフト量ｘｙ"
        ' Every field is wrapped in tab characters and the fields are joined with commas, so
        ' splitting on commas yields tab-padded fields that need trimming: marker #, 1, x1, y1,
        ' x2, y2, label; this one runs from (30,50) to (700,50).
        prtLdata(1) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "ue" & ChrW(9)
        ' In the rows with x from 30 to 700, the start y steps by 22, so index n starts at y = 50
        ' + 22 × (n − 1), e.g. index 10 at 248 and index 34 at 776.
        prtLdata(2) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "72" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "72" & ChrW(9) & "," & ChrW(9) & "saigo" & ChrW(9)
        prtLdata(3) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "94" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "94" & ChrW(9) & "," & ChrW(9) & "yoko1" & ChrW(9)
        prtLdata(4) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "116" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "116" & ChrW(9) & "," & ChrW(9) & "ue" & ChrW(9)
        prtLdata(5) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "138" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "138" & ChrW(9) & "," & ChrW(9) & "saigo" & ChrW(9)
        prtLdata(6) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "160" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "160" & ChrW(9) & "," & ChrW(9) & "yoko1" & ChrW(9)
        prtLdata(7) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "182" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "182" & ChrW(9) & "," & ChrW(9) & "2" & ChrW(9)
        prtLdata(8) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "204" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "204" & ChrW(9) & "," & ChrW(9) & "3" & ChrW(9)
        prtLdata(9) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "226" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "226" & ChrW(9) & "," & ChrW(9) & "4" & ChrW(9)
        prtLdata(10) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "248" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "248" & ChrW(9) & "," & ChrW(9) & "5" & ChrW(9)
        prtLdata(11) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "270" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "270" & ChrW(9) & "," & ChrW(9) & "6" & ChrW(9)
        prtLdata(12) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "292" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "292" & ChrW(9) & "," & ChrW(9) & "7" & ChrW(9)
        prtLdata(13) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "314" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "314" & ChrW(9) & "," & ChrW(9) & "8" & ChrW(9)
        prtLdata(14) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "336" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "336" & ChrW(9) & "," & ChrW(9) & "9" & ChrW(9)
        prtLdata(15) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "358" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "358" & ChrW(9) & "," & ChrW(9) & "10" & ChrW(9)
        prtLdata(16) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "380" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "380" & ChrW(9) & "," & ChrW(9) & "11" & ChrW(9)
        prtLdata(17) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "402" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "402" & ChrW(9) & "," & ChrW(9) & "12" & ChrW(9)
        prtLdata(18) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "424" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "424" & ChrW(9) & "," & ChrW(9) & "13" & ChrW(9)
        prtLdata(19) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "446" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "446" & ChrW(9) & "," & ChrW(9) & "14" & ChrW(9)
        prtLdata(20) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "468" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "468" & ChrW(9) & "," & ChrW(9) & "15" & ChrW(9)
        prtLdata(21) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "490" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "490" & ChrW(9) & "," & ChrW(9) & "16" & ChrW(9)
        prtLdata(22) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "512" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "512" & ChrW(9) & "," & ChrW(9) & "17" & ChrW(9)
        prtLdata(23) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "534" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "534" & ChrW(9) & "," & ChrW(9) & "18" & ChrW(9)
        prtLdata(24) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "556" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "556" & ChrW(9) & "," & ChrW(9) & "19" & ChrW(9)
        prtLdata(25) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "578" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "578" & ChrW(9) & "," & ChrW(9) & "20" & ChrW(9)
        prtLdata(26) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "600" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "600" & ChrW(9) & "," & ChrW(9) & "21" & ChrW(9)
        prtLdata(27) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "622" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "622" & ChrW(9) & "," & ChrW(9) & "22" & ChrW(9)
        prtLdata(28) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "644" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "644" & ChrW(9) & "," & ChrW(9) & "23" & ChrW(9)
        prtLdata(29) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "666" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "666" & ChrW(9) & "," & ChrW(9) & "24" & ChrW(9)
        prtLdata(30) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "688" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "688" & ChrW(9) & "," & ChrW(9) & "25" & ChrW(9)
        prtLdata(31) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & "   30" & ChrW(9) & "," & ChrW(9) & "710" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "710" & ChrW(9) & "," & ChrW(9) & "26" & ChrW(9)
        prtLdata(32) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "732" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "732" & ChrW(9) & "," & ChrW(9) & "27" & ChrW(9)
        prtLdata(33) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "754" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "754" & ChrW(9) & "," & ChrW(9) & "28" & ChrW(9)
        prtLdata(34) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "29" & ChrW(9)
        prtLdata(35) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "798" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "832" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9)
        prtLdata(36) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "820" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "855" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9)
        prtLdata(37) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9) & "," & ChrW(9) & "842" & ChrW(9) & "," & ChrW(9) & "700" & ChrW(9) & "," & ChrW(9) & "878" & ChrW(9) & "," & ChrW(9) & "30" & ChrW(9)

        prtLdata(38) = ChrW(9) & "#" & ChrW(9) & "" & ChrW(9) & "1" & ChrW(9) & "" & ChrW(9) & "100" & ChrW(9) & "" & ChrW(9) & "50" & ChrW(9) & "" & ChrW(9) & "100" & ChrW(9) & "" & ChrW(9) & "776" & ChrW(9) & "" & ChrW(9) & "hyotate hidari" & ChrW(9)
        ' From here the records are vertical: x stays fixed while y runs from 50 to 776, the y of
        ' row 34, and x steps by 50 from 190 to 390 and then by 90 up to 1110.
        prtLdata(39) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "190" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "190" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9)
        prtLdata(40) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "240" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "240" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "2" & ChrW(9)
        prtLdata(41) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "290" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "290" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "3" & ChrW(9)
        prtLdata(42) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "340" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "340" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "4" & ChrW(9)
        prtLdata(43) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "390" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "390" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "5" & ChrW(9)
        prtLdata(44) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "480" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "480" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "6" & ChrW(9)
        prtLdata(45) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "570" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "570" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "7" & ChrW(9)
        prtLdata(46) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "660" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "660" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "8" & ChrW(9)
        prtLdata(47) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "750" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "750" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "9" & ChrW(9)
        prtLdata(48) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "840" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "840" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "10" & ChrW(9)
        prtLdata(49) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "930" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "930" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "11" & ChrW(9)
        prtLdata(50) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "1020" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "1020" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "12" & ChrW(9)
        prtLdata(51) = ChrW(9) & "#" & ChrW(9) & "," & ChrW(9) & "1" & ChrW(9) & "," & ChrW(9) & "1110" & ChrW(9) & "," & ChrW(9) & "50" & ChrW(9) & "," & ChrW(9) & "1110" & ChrW(9) & "," & ChrW(9) & "776" & ChrW(9) & "," & ChrW(9) & "13" & ChrW(9)

        ' Returns the module field itself, so changes a caller makes to the returned array are
        ' visible through prtLdata.
        Return prtLdata
    End Function
    ''' <summary>
    ''' Turns the position fields of one mapM into display strings: a face number, a column, a
    ''' one-based cell, a readable label and a short dashed key.
    ''' </summary>
    Public Function MapMoji2(onepp As mapM) As String()
        ' This local dataPG shadows the module field of the same name, so the module-level array
        ' is left untouched and each call returns a new 7-element array.
        Dim dataPG(6) As String
        ' Element 0 holds 6, the last index of this array.
        dataPG(0) = "6"
        ' Taking the integer part of (depth + 1) / 2 pairs the depths: 0 gives 0, 1 and 2 give 1,
        ' and 3 and 4 give 2.
        dataPG(1) = Int((onepp.ichiDepth + 1) / 2).ToString
        dataPG(2) = onepp.ichiTateNum.ToString
        ' Adding one makes a yokoNum of 0 print as 1.
        dataPG(3) = (onepp.ichiYokoNum + 1).ToString
        ' Choose picks 縦 for tateyoko 1 and 横 for 2; any other value makes Choose return Nothing,
        ' which the concatenations below treat as empty.
        dataPG(4) = CStr(Choose(onepp.tateyoko, "縦", "横"))
        dataPG(5) = dataPG(1) & "面" & "　 " & dataPG(4) & dataPG(2) & "列" & "　" & dataPG(3) & "セル / " & onepp.MasuSu.ToString
        ' The same example gives the key 2-2-5.
        dataPG(6) = dataPG(1) & "-" & dataPG(2) & "-" & dataPG(3)
        Return dataPG
    End Function
    ''' <summary>
    ''' Maps each code character to a label in array order and skips characters that are not listed;
    ''' an empty array returns an empty string.
    ''' </summary>
    Public Function chgchr2Str(sourc() As Char) As String
        Dim endstr As String = ""
        For i As Integer = 0 To sourc.Length - 1
            Select Case sourc(i)
                Case "1"
                    endstr = endstr & "延"
                    ' Codes 1 and 2 also append the array length minus 2 between spaces, e.g.
                    ' {1,6,x} gives 延 1 単, and a one-character array appends -1.
                    endstr = endstr & " " & (sourc.Length - 2).ToString & " "
                Case "2"
                    endstr = endstr & "返"
                    endstr = endstr & " " & (sourc.Length - 2).ToString & " "
                Case "4"
                    endstr = endstr & "延"
                Case "5"
                    endstr = endstr & "返"
                Case "6"
                    endstr = endstr & "単"
                Case "7"
                    endstr = endstr & "コマ"
            End Select

        Next
        Return endstr
    End Function
    ''' <summary>
    ''' Returns -1 when the file named by mainDef does not exist, and 0 after rewriting it; ttdefs
    ''' must carry its entry count in element 0's Atai, as loadMainDef produces.
    ''' </summary>
    Public Function resave(ttdefs() As MainDefM) As Integer
        '"ファイルが見つかりませんでした"

        If Not System.IO.File.Exists(mainDef) Then
            Return -1
        End If

        Dim searchStr As String = mainDef & ".bak"

        subDelFile(searchStr)

        ' File.Copy without the overwrite flag throws if the .bak path already exists, so this
        ' step depends on the subDelFile call above having cleared that path.
        System.IO.File.Copy(mainDef, searchStr)

        subDelFile(mainDef)

        Dim i As Integer = 1
        ' False opens the file for overwrite, not append; Encoding.Default writes in the
        ' platform's default encoding.
        Dim FS2 = New System.IO.StreamWriter(mainDef, False, System.Text.Encoding.Default)

        ' Writes entries 1 through Atai in order; element 0 holds only the count and is not
        ' written.
        For i = 1 To ttdefs(0).Atai
            FS2.WriteLine(ttdefs(i).strLine)
        Next

        FS2.Close()

        ' Runs only after Close, so the new file contents are flushed before subLoadDefs is
        ' called.
        subLoadDefs(fileDefG)

        Return 0
    End Function
    Public Function loadMainDef() As MainDefM()
        Dim TFile1() As String = subLineRead(mainDef)
        ' The table has slots 0 to 100, so at most 100 entries after the first file line can be
        ' loaded.
        Dim tdefs(100) As MainDefM
        Dim LC As Integer = TFile1.Length - 1
        Dim i As Integer = 0
        Dim j As Integer = 0
        ' The built-in keyword table, used here only to flag matching entries.
        Dim userHead() As MainDefM = setUser()

        For i = 1 To LC
            With tdefs(i)
                .strLine = TFile1(i)
                .strArray = TFile1(i).Split(","c)
                .Header = Left(TFile1(i), 1)
                .flg1 = 0
                ' Only lines that start with # are split into keyword, value and comment, and such
                ' lines need at least three comma fields.
                If tdefs(i).Header = "#" Then
                    tdefs(i).KWord = Trim(tdefs(i).strArray(0))
                    tdefs(i).ataiS = Trim(tdefs(i).strArray(1))
                    tdefs(i).comments = Trim(tdefs(i).strArray(2))
                    ' userHead(0).Header is the string 7 from setUser's count record, and it
                    ' converts to the loop bound, so records 1 to 7 are checked; the # prefix
                    ' stays on both sides of the comparison.
                    For j = 1 To userHead(0).Header
                        If tdefs(i).KWord = userHead(j).KWord Then
                            ' flg1 becomes 1 for keywords that are also in the built-in table, and
                            ' stays 0 otherwise, including for lines without #.
                            tdefs(i).flg1 = 1
                            Exit For
                        End If
                    Next j
                End If
            End With
        Next i

        ' After the loop i is LC + 1, so Atai becomes LC, the entry count; e.g. a 5-line file
        ' gives LC 4 and entries 1 to 4, and an empty or one-line file leaves i at 1 and Atai at
        ' 0.
        tdefs(0).Atai = i - 1
        ' Drops the unused slots while keeping element 0 and the parsed entries.
        ReDim Preserve tdefs(i - 1)

        Return tdefs
    End Function
    ''' <summary>
    ''' Builds the built-in keyword table in the same MainDefM shape, with element 0's Header
    ''' carrying the count that loadMainDef uses as its loop bound.
    ''' </summary>
    Private Function setUser() As MainDefM()
        ' Nine slots are declared, but only 0 to 7 are set and read.
        Dim user(8) As String

        ' Record 0 is the count record: its first character, 7, becomes Header and gives the
        ' number of keyword records that follow.
        user(0) = "7,0,0,0,"
        user(1) = "#Title,       クデ　キット  2009  ,　'タイトル"
        user(2) = "#Own,       サンプル工務店,　'所有者"
        user(3) = "#Adres,       サンプル市見本町２番地    ,'住所"
        user(4) = "#Tel,      電話　   000-000-0000 ,'電話番号"
        user(5) = "#Fax,    Fax　       000-000-0001 ,'ファックス番号"
        user(6) = "#Tanto　,担当者  　sample　　　    ,'連絡先名"
        ' The trailing comma adds an empty fourth field, which nothing reads.
        user(7) = "#Mail,   sample@mail.example,'メールアドレス　,"

        Dim tdefs(7) As MainDefM
        For i As Integer = 0 To 7
            With tdefs(i)
                .strLine = user(i)
                .strArray = .strLine.Split(","c)
                .KWord = Trim(.strArray(0))
                .ataiS = Trim(.strArray(1))
                ' The comment field is not trimmed here, unlike the comment field in loadMainDef.
                .comments = .strArray(2)
                ' Header is the first character, which is # for records 1 to 7.
                .Header = Left(.strLine, 1)
            End With
        Next

        Return tdefs
    End Function
End Module
