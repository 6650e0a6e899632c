Option Strict Off
Option Explicit On

Namespace UmaJVData

    ''' <summary>
    ''' JV-Data コード表: コードから名称への変換。
    ''' 未知のコードは "" を返す。コードは前後の空白を除いて比較する。
    ''' </summary>
    Public Module JVData_CodeInf

        ' 競馬場コード(2001) → 競馬場名("競馬場"なし)。01-10 中央、30-61 地方、英字始まりは海外の国名。
        Private ReadOnly MdicKeibajo As Dictionary(Of String, String) = MfnMakeDic(
            "01札幌", "02函館", "03福島", "04新潟", "05東京", "06中山", "07中京", "08京都", "09阪神", "10小倉",
            "30門別", "31北見", "32岩見沢", "33帯広", "34旭川", "35盛岡", "36水沢", "37上山", "38三条", "39足利",
            "40宇都宮", "41高崎", "42浦和", "43船橋", "44大井", "45川崎", "46金沢", "47笠松", "48名古屋", "49紀三井寺",
            "50園田", "51姫路", "52益田", "53福山", "54高知", "55佐賀", "56荒尾", "57中津",
            "58札幌(地方)", "59函館(地方)", "60新潟(地方)", "61中京(地方)",
            "A0その他の外国", "A2日本", "A4アメリカ", "A6イギリス", "A8フランス", "B0インド", "B2アイルランド",
            "B4ニュージーランド", "B6オーストラリア", "B8カナダ", "C0イタリア", "C2ドイツ", "C5オマーン", "C6イラク",
            "C7アラブ首長国連邦", "C8シリア", "D0スウェーデン", "D2ハンガリー", "D4ポルトガル", "D6ロシア", "D8ウルグアイ",
            "E0ペルー", "E2アルゼンチン", "E4ブラジル", "E6ベルギー", "E8トルコ", "F0韓国", "F1中国", "F2チリ", "F8パナマ",
            "G0香港", "G2スペイン", "H0西ドイツ", "H2南アフリカ", "H4スイス", "H6モナコ", "H8フィリピン", "I0プエルトリコ",
            "I2コロンビア", "I4チェコスロバキア", "I6チェコ", "I8スロバキア", "J0エクアドル", "J2ギリシャ", "J4マレーシア",
            "J6メキシコ", "J8モロッコ", "K0パキスタン", "K2ポーランド", "K4パラグアイ", "K6サウジアラビア", "K8キプロス",
            "L0タイ", "L2ウクライナ", "L4ベネズエラ", "L6ユーゴスラビア", "L8デンマーク", "M0シンガポール", "M2マカオ",
            "M4オーストリア", "M6ヨルダン", "M8カタール")

        ' 各行は 2 桁のコード + 名称
        Private Function MfnMakeDic(ParamArray VstrRows() As String) As Dictionary(Of String, String)
            ' Each row is a two-character code followed by its name, so "05東京" becomes key "05"
            ' with value "東京". A row shorter than two characters would make Substring throw while
            ' the shared table is built. The table is filled through the indexer rather than Add,
            ' so a repeated code keeps the last row's name instead of failing.
            Dim dic As New Dictionary(Of String, String)
            For Each strRow As String In VstrRows
                dic(strRow.Substring(0, 2)) = strRow.Substring(2)
            Next
            Return dic
        End Function

        ''' <summary>起動時に呼ばれる。呼び出し側が読む DataTable は無いので、ここで作る物は無い。</summary>
        Public Sub GsbCreateDataTable_CodeInf()
        End Sub

#Region "競馬場・曜日"

        ''' <summary>競馬場名(中央・地方は「東京競馬場」、海外は国名)</summary>
        Public Function GfnGetName_Keibajo(ByVal code As String) As String
            ' The "競馬場" suffix is added only when the code starts with a digit. For example "05" →
            ' "東京" → "東京競馬場" and "58" → "札幌(地方)" → "札幌競馬場(地方)". An overseas code such as "A6"
            ' returns the bare country name "イギリス".
            Dim strCode As String = Trim(code)
            Dim strName As String = GfnGetWithoutJyoName_Keibajo(strCode)
            ' The empty-name test comes first, so an unknown or empty code returns "" before
            ' strCode(0) is read. Swapping the two tests would make an empty code throw an index
            ' error.
            If strName = "" OrElse Not Char.IsDigit(strCode(0)) Then Return strName
            ' The suffix goes in ahead of the "(地方)" marker, not after it, so the marker stays at
            ' the end of the name.
            If strName.EndsWith("(地方)") Then Return strName.Replace("(地方)", "競馬場(地方)")
            Return strName & "競馬場"
        End Function

        ''' <summary>競馬場名("競馬場"を付けない。例 東京)</summary>
        Public Function GfnGetWithoutJyoName_Keibajo(ByVal code As String) As String
            Dim strName As String = ""
            ' Unknown codes, including "" and Nothing (Trim turns Nothing into ""), fall through
            ' to "". The indexer would throw for them instead.
            If MdicKeibajo.TryGetValue(Trim(code), strName) Then Return strName
            Return ""
        End Function

        ''' <summary>曜日コード(2002)の 1 文字略称</summary>
        Public Function GfnGetRyaku1Name_Days(ByVal code As String) As String
            ' Codes 1-3 are 土, 日 and 祝, and codes 4-8 run from 月 to 金. Anything else, such as "0"
            ' or "9", gives "".
            Select Case Trim(code)
                Case "1" : Return "土"
                Case "2" : Return "日"
                Case "3" : Return "祝"
                Case "4" : Return "月"
                Case "5" : Return "火"
                Case "6" : Return "水"
                Case "7" : Return "木"
                Case "8" : Return "金"
            End Select
            Return ""
        End Function

#End Region

#Region "トラック・天候・馬場"

        ' トラックコード(2009): {名称, 略称6, 略称3}。名称は回りの後に空白 2 つを置いて 2 行目(内外回り等)を続ける。
        Private Function MfnTrack(ByVal code As String) As String()
            ' Every path returns a three-element array, the fallback included, so the three public
            ' getters below can index 0-2 without a length check. A fresh array is built on each
            ' call, so a caller that changes an element does not alter later results.
            Select Case Trim(code)
                Case "10" : Return {"芝・直線", "芝・直線", "芝"}
                Case "11" : Return {"芝・左回り", "芝・左", "芝"}
                ' The six-character form squeezes the same details into one line, for example
                ' "芝・左回り  外回り" becomes "芝・左外". Only the full name carries the two-space line
                ' break.
                Case "12" : Return {"芝・左回り  外回り", "芝・左外", "芝"}
                Case "13" : Return {"芝・左回り  内→外回り", "芝・左内外", "芝"}
                Case "14" : Return {"芝・左回り  外→内回り", "芝・左外内", "芝"}
                Case "15" : Return {"芝・左回り  内2周", "芝・左内2周", "芝"}
                Case "16" : Return {"芝・左回り  外2周", "芝・左外2周", "芝"}
                Case "17" : Return {"芝・右回り", "芝・右", "芝"}
                Case "18" : Return {"芝・右回り  外回り", "芝・右外", "芝"}
                Case "19" : Return {"芝・右回り  内→外回り", "芝・右内外", "芝"}
                Case "20" : Return {"芝・右回り  外→内回り", "芝・右外内", "芝"}
                Case "21" : Return {"芝・右回り  内2周", "芝・右内2周", "芝"}
                Case "22" : Return {"芝・右回り  外2周", "芝・右外2周", "芝"}
                Case "23" : Return {"ダート・左回り", "ダート・左", "ダート"}
                Case "24" : Return {"ダート・右回り", "ダート・右", "ダート"}
                Case "25" : Return {"ダート・左回り  内回り", "ダート・左内", "ダート"}
                Case "26" : Return {"ダート・右回り  外回り", "ダート・右外", "ダート"}
                Case "27" : Return {"サンド・左回り", "サンド・左", "サンド"}
                Case "28" : Return {"サンド・右回り", "サンド・右", "サンド"}
                Case "29" : Return {"ダート・直線", "ダート・直線", "ダート"}
                ' For codes 51-59 the third element is "障害" whatever the surface. The
                ' three-character form therefore cannot tell a turf jump course from a
                ' turf-to-dirt one.
                Case "51" : Return {"障害・芝・襷", "障害・芝襷", "障害"}
                Case "52" : Return {"障害・芝→ダート", "障害・芝ダ", "障害"}
                Case "53" : Return {"障害・芝・左回り", "障害・芝左", "障害"}
                Case "54" : Return {"障害・芝", "障害・芝", "障害"}
                Case "55" : Return {"障害・芝・外回り", "障害・芝外", "障害"}
                Case "56" : Return {"障害・芝・外→内回り", "障害・外内", "障害"}
                Case "57" : Return {"障害・芝・内→外回り", "障害・内外", "障害"}
                Case "58" : Return {"障害・芝・内2周以上", "障害・内2周", "障害"}
                Case "59" : Return {"障害・芝・外2周以上", "障害・外2周", "障害"}
            End Select
            Return {"", "", ""}
        End Function

        ''' <summary>トラック名称(例 "芝・右回り  外回り"; コース画面が空白 2 つを改行にする)</summary>
        Public Function GfnGetName_Track(ByVal code As String) As String
            ' An unknown track code gives "" here, because MfnTrack's fallback array holds three
            ' empty strings.
            Return MfnTrack(code)(0)
        End Function

        ''' <summary>トラック略称 6 文字以内(例 芝・右外)</summary>
        Public Function GfnGetRyaku6Name_Track(ByVal code As String) As String
            Return MfnTrack(code)(1)
        End Function

        ''' <summary>トラック略称 3 文字以内: 芝 / ダート / サンド / 障害(先頭 1 文字が種別)</summary>
        Public Function GfnGetRyaku3Name_Track(ByVal code As String) As String
            Return MfnTrack(code)(2)
        End Function

        ''' <summary>天候コード(2011)</summary>
        Public Function GfnGetName_Tenko(ByVal code As String) As String
            ' Only codes 1-6 have names. An unknown or blank code yields "", so the caller's cell
            ' simply stays empty.
            Select Case Trim(code)
                Case "1" : Return "晴"
                Case "2" : Return "曇"
                Case "3" : Return "雨"
                Case "4" : Return "小雨"
                Case "5" : Return "雪"
                Case "6" : Return "小雪"
            End Select
            Return ""
        End Function

        ''' <summary>馬場状態コード(2010)</summary>
        Public Function GfnGetName_Baba(ByVal code As String) As String
            ' Only codes 1-4 are named, with 2 being 稍重. Anything else yields "".
            Select Case Trim(code)
                Case "1" : Return "良"
                Case "2" : Return "稍重"
                Case "3" : Return "重"
                Case "4" : Return "不良"
            End Select
            Return ""
        End Function

#End Region

#Region "競走条件"

        ''' <summary>グレードコード(2003)の略称(A→G1。GfnChkJapanGrade が "G" を "Jpn" に置き換える)</summary>
        Public Function GfnGetRyakuName_Grade(ByVal code As String) As String
            ' F-H are the J・ grades and L is returned as the bare letter. Unlisted letters and a
            ' blank code fall through to "".
            Select Case Trim(code)
                Case "A" : Return "G1"
                Case "B" : Return "G2"
                Case "C" : Return "G3"
                Case "D" : Return "重賞"
                Case "E" : Return "特別"
                Case "F" : Return "J・G1"
                Case "G" : Return "J・G2"
                Case "H" : Return "J・G3"
                Case "L" : Return "L"
            End Select
            Return ""
        End Function

        ''' <summary>競走種別コード(2005)の略称(2001 年以降の満年齢)</summary>
        Public Function GfnGetRyaku6Name_KyosoShubetsu(ByVal code As String) As String
            ' Shares MfnShubetsu with the 数え version and passes an age offset of 0.
            Return MfnShubetsu(code, 0)
        End Function

        ''' <summary>競走種別コード(2005)の略称(2000 年以前の数え年齢: 満年齢 + 1)</summary>
        Public Function GfnGetRyaku6Name_KyosoShubetsuKazoe(ByVal code As String) As String
            ' The same table is used with an age offset of 1. Code "13", for example, gives "4歳以上"
            ' here but "3歳以上" in GfnGetRyaku6Name_KyosoShubetsu.
            Return MfnShubetsu(code, 1)
        End Function

        ''' <summary>
        ''' The result is prefix + age + suffix. strTail defaults to "歳以上", and only the exact-age
        ''' codes 11, 12, 21 and 22 override it to "歳". For example "13" with VintAdd 0 gives
        ''' "3歳以上", and "21" with 0 gives "アラ2歳". Case Else returns before strHead is read, so
        ''' unlisted codes never reach the concatenation.
        ''' </summary>
        Private Function MfnShubetsu(ByVal code As String, ByVal VintAdd As Integer) As String
            Dim strHead As String
            Dim intAge As Integer
            Dim strTail As String = "歳以上"
            Select Case Trim(code)
                Case "11" : strHead = "" : intAge = 2 : strTail = "歳"
                Case "12" : strHead = "" : intAge = 3 : strTail = "歳"
                Case "13" : strHead = "" : intAge = 3
                Case "14" : strHead = "" : intAge = 4
                Case "18" : strHead = "障害" : intAge = 3
                Case "19" : strHead = "障害" : intAge = 4
                Case "21" : strHead = "アラ" : intAge = 2 : strTail = "歳"
                Case "22" : strHead = "アラ" : intAge = 3 : strTail = "歳"
                Case "23" : strHead = "アラ" : intAge = 3
                Case "24" : strHead = "アラ" : intAge = 4
                Case Else : Return ""
            End Select
            Return strHead & (intAge + VintAdd).ToString & strTail
        End Function

        ''' <summary>
        ''' 競走条件コード(2007)。001-100 は収得賞金(コード×100 万円以下)、ただし 2019/06/01 以降の
        ''' 005/010/016 は 1勝/2勝/3勝クラス。ymd は開催年月日(yyyyMMdd)。
        ''' </summary>
        Public Function GfnGetName_KyosoJoken(ByVal code As String, ByVal ymd As String) As String
            ' The named codes 701-703 and 999 are checked before the numeric range, because they
            ' would otherwise fail the 1-100 test and come back as "".
            Dim strCode As String = Trim(code)
            Select Case strCode
                Case "701" : Return "新馬"
                Case "702" : Return "未出走"
                Case "703" : Return "未勝利"
                Case "999" : Return "オープン"
            End Select
            ' Only three-character numeric codes go on. Inputs such as "5" or "0050" return ""
            ' even though they are numbers.
            If strCode.Length <> 3 OrElse Not IsNumeric(strCode) Then Return ""
            Dim intCode As Integer = CInt(strCode)
            ' Code 000 and anything above 100 give "". The money form therefore ranges from 100万円
            ' to 10000万円.
            If intCode < 1 OrElse intCode > 100 Then Return ""
            ' yyyyMMdd strings compare correctly as text because every part has a fixed width.
            ' With "20190601" or later, "005" gives "1勝クラス"; with "20190531" it gives "500万円以下".
            ' An empty ymd sorts below the boundary and gets the money form.
            If Trim(ymd) >= "20190601" Then
                Select Case intCode
                    Case 5 : Return "1勝クラス"
                    Case 10 : Return "2勝クラス"
                    Case 16 : Return "3勝クラス"
                End Select
            End If
            ' The code times 100 is the limit in 万円, so "050" → 50 → "5000万円以下". After the
            ' boundary, every code other than 5, 10 and 16 still ends here.
            Return (intCode * 100).ToString & "万円以下"
        End Function

        ''' <summary>
        ''' 競走記号コード(2006)。1 桁目 = 混合・国際等、2 桁目 = 性別限定、3 桁目 = 騎手条件。
        ''' 年による違いは扱わない(year は呼び出し側との互換のため)。
        ''' </summary>
        Public Function GfnGetName_KyosoKigo(ByVal code As String, ByVal year As String) As String
            ' Each of the three characters is looked up in its own table, and the texts are
            ' joined. An unrecognised character in any position makes the whole result "", never a
            ' partial name. For example "A01" gives "(混合)" + "" + "(指定)" = "(混合)(指定)", and "N24"
            ' gives "(国際)牝(特指)". The year argument is never read.
            Dim strCode As String = Trim(code)
            ' A code whose length is not three is rejected before the Substring calls below, which
            ' would otherwise throw or ignore characters. "000" means no symbol at all.
            If strCode.Length <> 3 OrElse strCode = "000" Then Return ""
            Dim strName As String
            Select Case strCode.Substring(0, 1)
                Case "0" : strName = ""
                Case "A" : strName = "(混合)"
                Case "B" : strName = "(父)"
                Case "C" : strName = "(市)"
                Case "D" : strName = "(抽)"
                Case "E" : strName = "[抽]"
                Case "N" : strName = "(国際)"
                Case Else : Return ""
            End Select
            Select Case strCode.Substring(1, 1)
                ' A "0" in the second or third place adds nothing but keeps the code valid. An
                ' unlisted digit in those places empties the result instead.
                Case "0"
                Case "1" : strName &= "牡"
                Case "2" : strName &= "牝"
                Case "3" : strName &= "牡・せん"
                Case "4" : strName &= "牡・牝"
                Case Else : Return ""
            End Select
            Select Case strCode.Substring(2, 1)
                Case "0"
                Case "1" : strName &= "(指定)"
                Case "2" : strName &= "見習騎手"
                Case "3" : strName &= "[指定]"
                Case "4" : strName &= "(特指)"
                Case Else : Return ""
            End Select
            Return strName
        End Function

        ''' <summary>重量種別コード(2008)</summary>
        Public Function GfnGetName_JuryoShubetsu(ByVal code As String) As String
            ' Only codes 1-4 are named; anything else gives "".
            Select Case Trim(code)
                Case "1" : Return "ハンデ"
                Case "2" : Return "別定"
                Case "3" : Return "馬齢"
                Case "4" : Return "定量"
            End Select
            Return ""
        End Function

#End Region

#Region "馬・騎手・調教師"

        ''' <summary>性別コード(2202)</summary>
        Public Function GfnGetName_Sex(ByVal code As String) As String
            Select Case Trim(code)
                Case "1" : Return "牡馬"
                Case "2" : Return "牝馬"
                Case "3" : Return "せん馬"
            End Select
            Return ""
        End Function

        ''' <summary>性別コードの 1 文字略称(性齢表示 "牡3" の先頭)</summary>
        Public Function GfnGetRyaku_Sex(ByVal code As String) As String
            ' Uses the same codes as GfnGetName_Sex. Code 3 is shortened to the katakana "セ" here,
            ' but is "せん馬" there.
            Select Case Trim(code)
                Case "1" : Return "牡"
                Case "2" : Return "牝"
                Case "3" : Return "セ"
            End Select
            Return ""
        End Function

        ''' <summary>毛色コード(2203)</summary>
        Public Function GfnGetName_Keiro(ByVal code As String) As String
            ' Codes are matched as two digits. Trim does not pad, so a caller's "1" fails to match
            ' "01" and returns "".
            Select Case Trim(code)
                Case "01" : Return "栗毛"
                Case "02" : Return "栃栗毛"
                Case "03" : Return "鹿毛"
                Case "04" : Return "黒鹿毛"
                Case "05" : Return "青鹿毛"
                Case "06" : Return "青毛"
                Case "07" : Return "芦毛"
                Case "08" : Return "栗粕毛"
                Case "09" : Return "鹿粕毛"
                Case "10" : Return "青粕毛"
                Case "11" : Return "白毛"
            End Select
            Return ""
        End Function

        ''' <summary>品種コード(2201)</summary>
        Public Function GfnGetName_Hinsyu(ByVal code As String) As String
            Select Case Trim(code)
                Case "1" : Return "サラブレッド"
                Case "2" : Return "サラブレッド系種"
                Case "3" : Return "準サラブレッド"
                Case "4" : Return "軽半血種"
                Case "5" : Return "アングロアラブ"
                Case "6" : Return "アラブ系種"
                Case "7" : Return "アラブ"
                Case "8" : Return "中半血種"
                Case "9" : Return "ポニー"
            End Select
            Return ""
        End Function

        ''' <summary>馬記号コード(2204)</summary>
        Public Function GfnGetName_UmaKigo(ByVal code As String) As String
            ' These are also two-digit codes. The pairs 01/02, 05/06 and 07/08 differ only in
            ' round versus square brackets.
            Select Case Trim(code)
                Case "01" : Return "(抽)"
                Case "02" : Return "[抽]"
                Case "03" : Return "(父)"
                Case "04" : Return "(市)"
                Case "05" : Return "(地)"
                Case "06" : Return "[地]"
                Case "07" : Return "(外)"
                Case "08" : Return "[外]"
                Case "09" : Return "(招)"
                Case "10" : Return "(持)"
            End Select
            Return ""
        End Function

        ''' <summary>東西所属コード(2301): トレセン名(検索画面の美浦/栗東ボタンが含みで照合する)</summary>
        Public Function GfnGetName2_Tozai(ByVal code As String) As String
            ' The three 東西所属 getters share codes 1-4 and differ only in wording. Codes 1 and 2 are
            ' 美浦/栗東 here and in GfnGetShotaiName_Tozai, but 関東/関西 in GfnGetName3_Tozai. Codes 3
            ' and 4 gain "招待" only in GfnGetShotaiName_Tozai.
            Select Case Trim(code)
                Case "1" : Return "美浦"
                Case "2" : Return "栗東"
                Case "3" : Return "地方"
                Case "4" : Return "外国"
            End Select
            Return ""
        End Function

        ''' <summary>東西所属コード: 東西名(特別登録馬一覧の調教師所属)</summary>
        Public Function GfnGetName3_Tozai(ByVal code As String) As String
            Select Case Trim(code)
                Case "1" : Return "関東"
                Case "2" : Return "関西"
                Case "3" : Return "地方"
                Case "4" : Return "外国"
            End Select
            Return ""
        End Function

        ''' <summary>東西所属コード: 所属・招待名(出馬表、馬・騎手・調教師の所属欄)</summary>
        Public Function GfnGetShotaiName_Tozai(ByVal code As String) As String
            Select Case Trim(code)
                Case "1" : Return "美浦"
                Case "2" : Return "栗東"
                Case "3" : Return "地方招待"
                Case "4" : Return "外国招待"
            End Select
            Return ""
        End Function

        ''' <summary>騎乗資格コード(2302)</summary>
        Public Function GfnGetName_Sikaku(ByVal code As String) As String
            ' Only codes 1-3 are named; blank or unknown codes give "".
            Select Case Trim(code)
                Case "1" : Return "平地・障害"
                Case "2" : Return "平地"
                Case "3" : Return "障害"
            End Select
            Return ""
        End Function

        ''' <summary>騎手見習コード(2303)の記号(騎手名の前に付ける)</summary>
        Public Function GfnGetRyakuName_Minarai(ByVal code As String) As String
            ' Codes outside 1-4 give "". The result can therefore be put in front of any jockey
            ' name without a check.
            Select Case Trim(code)
                Case "1" : Return "☆"
                Case "2" : Return "△"
                Case "3" : Return "▲"
                Case "4" : Return "★"
            End Select
            Return ""
        End Function

#End Region

#Region "成績・オッズ"

        ''' <summary>脚質区分 1-4: 逃げ/先行/差し/追込</summary>
        Public Function GfnGetName1_KyakushitsuKbn(ByVal code As String) As String
            ' Codes outside 1-4 give "", so a horse with no 脚質 shows an empty cell.
            Select Case Trim(code)
                Case "1" : Return "逃げ"
                Case "2" : Return "先行"
                Case "3" : Return "差し"
                Case "4" : Return "追込"
            End Select
            Return ""
        End Function

        ''' <summary>異常区分コード(2101)の 2 文字略称(着順の代わりに表示)</summary>
        Public Function GfnGetRyaku2Name_IJyo(ByVal code As String) As String
            ' Codes 2 and 3 both show "除外", so the text alone cannot tell the two cases apart.
            Select Case Trim(code)
                Case "1" : Return "取消"
                Case "2" : Return "除外"
                Case "3" : Return "除外"
                Case "4" : Return "中止"
                Case "5" : Return "失格"
                Case "6" : Return "再騎"
                Case "7" : Return "降着"
            End Select
            Return ""
        End Function

        ''' <summary>着差コード(2102, 3 桁。"_" と空白は詰める)。例 "_12"→1/2、"112"→1 1/2、"K  "→クビ</summary>
        Public Function GfnGetName_Chakusa(ByVal code As String) As String
            ' The code is trimmed, "_" becomes a space, and it is trimmed again, so padded forms
            ' reduce to the bare key. For example "_12" → " 12" → "12" → "1/2", and "K  " → "K" →
            ' "クビ". Spaces inside the code survive, so a form like "1 2" matches nothing and gives
            ' "".
            Select Case Trim(code).Replace("_", " ").Trim
                Case "D" : Return "同着"
                Case "H" : Return "ハナ"
                Case "A" : Return "アタマ"
                Case "K" : Return "クビ"
                Case "Z" : Return "大差"
                Case "12" : Return "1/2"
                Case "34" : Return "3/4"
                Case "1" : Return "1"
                Case "114" : Return "1 1/4"
                Case "112" : Return "1 1/2"
                Case "134" : Return "1 3/4"
                Case "2" : Return "2"
                Case "212" : Return "2 1/2"
                Case "3" : Return "3"
                Case "312" : Return "3 1/2"
                Case "4" : Return "4"
                Case "5" : Return "5"
                Case "6" : Return "6"
                Case "7" : Return "7"
                Case "8" : Return "8"
                Case "9" : Return "9"
                Case "10" : Return "10"
            End Select
            Return ""
        End Function

        ''' <summary>オッズのデータ区分(1 中間は発表時刻を表示するので呼ばれない)</summary>
        Public Function GfnGetName_OddsDataKbn(ByVal code As String) As String
            ' 0 (record deleted) and 9 (race cancelled) sit outside the 1-5 sequence. Any other
            ' code gives "".
            Select Case Trim(code)
                Case "1" : Return "中間"
                Case "2" : Return "前日売最終"
                Case "3" : Return "最終"
                Case "4" : Return "確定"
                Case "5" : Return "確定(月曜)"
                Case "9" : Return "レース中止"
                Case "0" : Return "該当レコード削除"
            End Select
            Return ""
        End Function

        ''' <summary>オッズの発売フラグ(7 発売ありの時はオッズを表示するので呼ばれない)</summary>
        Public Function GfnGetName_OddsHatsubaiFlg(ByVal code As String) As String
            ' Codes 2, 4, 5, 6, 8 and 9 have no name here and give "".
            Select Case Trim(code)
                Case "0" : Return "発売なし"
                Case "1" : Return "発売前取消"
                Case "3" : Return "発売後取消"
                Case "7" : Return "発売あり"
            End Select
            Return ""
        End Function

#End Region

    End Module

End Namespace
