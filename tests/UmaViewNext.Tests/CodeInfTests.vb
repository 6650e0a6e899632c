Imports UmaJVData

''' <summary>
''' Each test passes code strings to JVData_CodeInf and checks the display text. Codes not in its
''' tables, blank ones included, come back as an empty string, not an error.
''' </summary>
Public Class CodeInfTests

    <Fact>
    Public Sub Racecourse_and_day_names_for_the_race_header()
        Assert.Equal("東京", JVData_CodeInf.GfnGetWithoutJyoName_Keibajo("05"))
        ' The full form adds the suffix for code 10, yet for code G0 it gives the bare name.
        Assert.Equal("小倉競馬場", JVData_CodeInf.GfnGetName_Keibajo("10"))
        Assert.Equal("大井", JVData_CodeInf.GfnGetWithoutJyoName_Keibajo("44"))
        Assert.Equal("香港", JVData_CodeInf.GfnGetName_Keibajo("G0"))
        Assert.Equal("日", JVData_CodeInf.GfnGetRyaku1Name_Days("2"))
        Assert.Equal("", JVData_CodeInf.GfnGetWithoutJyoName_Keibajo("00"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_Keibajo(""))
        Assert.Equal("", JVData_CodeInf.GfnGetRyaku1Name_Days("9"))
    End Sub

    <Fact>
    Public Sub Track_names_in_their_three_forms()
        ' The course screen turns "右回り  " into a line break.
        Assert.Equal("芝・右回り  外回り", JVData_CodeInf.GfnGetName_Track("18"))
        ' The short form of the same code 18 keeps the surface, the direction and the outer course
        ' in four characters.
        Assert.Equal("芝・右外", JVData_CodeInf.GfnGetRyaku6Name_Track("18"))
        ' The first character is the surface shown before the distance (芝2000, ダ1800, 障3000).
        Assert.Equal("ダート", JVData_CodeInf.GfnGetRyaku3Name_Track("24"))
        Assert.Equal("障害", JVData_CodeInf.GfnGetRyaku3Name_Track("54"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_Track("99"))
        Assert.Equal("稍重", JVData_CodeInf.GfnGetName_Baba("2"))
        Assert.Equal("小雨", JVData_CodeInf.GfnGetName_Tenko("4"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_Baba("0"))
    End Sub

    <Fact>
    Public Sub Race_conditions_follow_code_and_date()
        Assert.Equal("500万円以下", JVData_CodeInf.GfnGetName_KyosoJoken("005", "20180520"))
        ' The same code 005 gives a different class name depending on the date passed: the later
        ' date gets the newer name.
        Assert.Equal("1勝クラス", JVData_CodeInf.GfnGetName_KyosoJoken("005", "20190601"))
        Assert.Equal("未勝利", JVData_CodeInf.GfnGetName_KyosoJoken("703", "20240101"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_KyosoJoken("000", "20240101"))
        Assert.Equal("3歳以上", JVData_CodeInf.GfnGetRyaku6Name_KyosoShubetsu("13"))
        ' For the same code 13, the Kazoe variant gives an age one higher than the plain form.
        Assert.Equal("4歳以上", JVData_CodeInf.GfnGetRyaku6Name_KyosoShubetsuKazoe("13"))
        ' KyosoKigo takes a year as well as the three-character code.
        Assert.Equal("(混合)牝[指定]", JVData_CodeInf.GfnGetName_KyosoKigo("A23", "2024"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_KyosoKigo("000", "2024"))
        Assert.Equal("定量", JVData_CodeInf.GfnGetName_JuryoShubetsu("4"))
        Assert.Equal("G1", JVData_CodeInf.GfnGetRyakuName_Grade("A"))
        Assert.Equal("", JVData_CodeInf.GfnGetRyakuName_Grade("Z"))
    End Sub

    <Fact>
    Public Sub Horse_and_result_codes()
        Assert.Equal("牡", JVData_CodeInf.GfnGetRyaku_Sex("1"))
        Assert.Equal("鹿毛", JVData_CodeInf.GfnGetName_Keiro("03"))
        Assert.Equal("美浦", JVData_CodeInf.GfnGetName2_Tozai("1"))
        Assert.Equal("栗東", JVData_CodeInf.GfnGetShotaiName_Tozai("2"))
        Assert.Equal("▲", JVData_CodeInf.GfnGetRyakuName_Minarai("3"))
        Assert.Equal("取消", JVData_CodeInf.GfnGetRyaku2Name_IJyo("1"))
        Assert.Equal("", JVData_CodeInf.GfnGetRyaku2Name_IJyo("0"))
        ' A margin code is three characters. It can be a letter code padded with spaces, or digits
        ' for a whole length and a fraction ("112" is 1 1/2). An underscore stands for no whole
        ' part ("_34" is 3/4), and all blanks mean no margin.
        Assert.Equal("クビ", JVData_CodeInf.GfnGetName_Chakusa("K  "))
        Assert.Equal("1 1/2", JVData_CodeInf.GfnGetName_Chakusa("112"))
        Assert.Equal("3/4", JVData_CodeInf.GfnGetName_Chakusa("_34"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_Chakusa("   "))
        Assert.Equal("発売前取消", JVData_CodeInf.GfnGetName_OddsHatsubaiFlg("1"))
        Assert.Equal("確定", JVData_CodeInf.GfnGetName_OddsDataKbn("4"))
        Assert.Equal("", JVData_CodeInf.GfnGetName_Sex("9"))
    End Sub

End Class
