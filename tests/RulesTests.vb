' Tests of the rules the jobs rest on: RulesTests need no database, FormRulesTests use the stand-in.
Imports System.IO

''' <summary>
''' These tests build their own objects and files and don't inherit ProgramTest.
''' </summary>
Public Class RulesTests

    <Fact>
    Public Sub Code128WrapsTheTextInStartCheckAndStopCharacters()
        Dim Barcode As New BarcodeConvertData
        ' 104 + 33*1 + 34*2 + 35*3 = 310, and 310 mod 103 = 1, the character "!".
        Assert.Equal(ChrW(204) & "ABC!" & ChrW(206), Barcode.Code128("ABC", 0))
        ' 104 + 94 = 198, and 198 mod 103 = 95, which the font puts at character 195.
        Assert.Equal(ChrW(204) & "~" & ChrW(195) & ChrW(206), Barcode.Code128("~", 0))
    End Sub

    <Fact>
    Public Sub IniFileGivesTheDefaultForAMissingFileSectionOrKey()
        Dim Ini As String = Path.GetTempFileName()
        File.WriteAllText(Ini, "; servers" & vbLf & "[general]" & vbLf & "database_count = 3" & vbLf)
        ' Section and key names match regardless of case, and spaces around = are dropped, so
        ' database_count = 3 under [general] answers GENERAL/DATABASE_COUNT. A missing key,
        ' section or file gives the default.
        Assert.Equal("3", New IniFile(Ini).GetString("GENERAL", "DATABASE_COUNT", "5"))
        Assert.Equal("5", New IniFile(Ini).GetString("GENERAL", "AUTO_SELECT_SERVER", "5"))
        Assert.Equal("x", New IniFile(Ini).GetString("DATABASE_01", "DATABASE_COUNT", "x"))
        Assert.Equal("5", New IniFile(Ini & ".missing").GetString("GENERAL", "DATABASE_COUNT", "5"))
        File.Delete(Ini)
    End Sub

    <Fact>
    Public Sub ConfigLoaderSetsTheServerOfTheOneSectionThatMatchesThisMachine()
        Dim Ini As String = Path.GetTempFileName()
        ' DATABASE_03's prefix is longer than any IPv4 address.
        File.WriteAllText(Ini, "[GENERAL]" & vbLf & "DATABASE_COUNT=3" & vbLf & _
            "[DATABASE_01]" & vbLf & "IPFORMAT=999." & vbLf & "DESCRIPTION=Other" & vbLf & _
            "[DATABASE_02]" & vbLf & "IPFORMAT=" & vbLf & "DESCRIPTION=Here" & vbLf & "DATASOURCE=127.0.0.1,1" & vbLf & _
            "[DATABASE_03]" & vbLf & "IPFORMAT=192.168.100.100." & vbLf)
        ' Only DATABASE_02 matches, because no IPv4 address starts with 999. and DATABASE_03's
        ' prefix is too long. The list therefore holds just 2, the CF fields take its values, and
        ' CFDatabase is still CS_ACCOUNT though the file names no database.
        Dim Found As ArrayList = ConfigLoader(Ini)
        Assert.Equal(New Object() {2}, Found.ToArray)
        Assert.Equal("Here", CFDescription)
        Assert.Equal("127.0.0.1,1", CFDataSource)
        Assert.Equal("CS_ACCOUNT", CFDatabase)
        ' A second [general] section setting AUTO_SELECT_SERVER=false makes the loader return no
        ' sections.
        File.AppendAllText(Ini, "[general]" & vbLf & "AUTO_SELECT_SERVER=false" & vbLf)
        Assert.Empty(ConfigLoader(Ini))
        File.Delete(Ini)
    End Sub

End Class

' Rules and error paths of the forms that the job tests do not take.
Public Class FormRulesTests
    Inherits ProgramTest

    <Fact>
    Public Sub ThaiDate2DBDateReadsFixedPositionsAndRefusesShortInput()
        Dim F As Form1 = OpenMain("acc")
        ' Day, month and year are expected at fixed places, so 25-12-2020 10:00 gives the same
        ' date as 25/12/2020 and an empty string gives an empty string. 5/1/2020 is two characters
        ' short and throws.
        Assert.Equal("2020-12-25", Run(F, "ThaiDate2DBDate", "25/12/2020"))
        Assert.Equal("2020-12-25", Run(F, "ThaiDate2DBDate", "25-12-2020 10:00"))
        Assert.Equal("", Run(F, "ThaiDate2DBDate", ""))
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() Run(F, "ThaiDate2DBDate", "5/1/2020"))
    End Sub

    <Fact>
    Public Sub ADatabaseErrorIsShownByTheHandler()
        LoginUser = "mgr"
        Dim F As AssetGroupManager = Open(Of AssetGroupManager)()
        F.CboAssetType.SelectedIndex = 4
        ' PRN001 already exists in type 5, so the database refuses the row and the handler shows
        ' its error text. The group count stays at 3.
        F.DataTable1.Rows.Add("PRN001", "ซ้ำในประเภทเดียวกัน")
        Using Modals As New ModalAnswers
            Run(F, "BtnSave_Click")
            Assert.Contains("UNIQUE", Modals.Texts.Single)
        End Using
        Assert.Equal(3, Sql("SELECT COUNT(*) FROM SOLDEVO_GROUP"))
    End Sub

End Class
