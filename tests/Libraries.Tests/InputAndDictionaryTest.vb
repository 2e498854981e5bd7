Imports GallaNo.DBEZip
Imports Xunit

''' <summary>The input box every screen uses, and the postal-code dictionary of the address lookups.</summary>
Public Class InputAndDictionaryTest

    <Fact>
    Public Sub AnInputBoxDropsWhatItsTypeForbidsWhenTheUserLeavesIt()
        Using form As New Form
            Dim number As New ExTextBoxs.ExTextBox With {.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number}
            Dim other As New Button
            form.Controls.Add(number)
            form.Controls.Add(other)
            form.Show()
            number.Focus()
            number.Text = "12a3-"
            other.Focus()
            Assert.Equal("123", number.Text)
        End Using
    End Sub

    <Fact>
    Public Sub APhoneNumberLeadsToItsPrefectureAndTownWithItsPostalCode()
        ZipDB.DicFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tel辞書", "市外市内局番・郵便番号辞書")
        Dim zip As New ZipDB
        Assert.Equal(TdbOpenStatus.OpenOK, zip.Open())
        Assert.Equal(1, zip.FindKen("03-3211-1111", True, True))
        Dim code As String = Nothing, ken As String = Nothing, kana As String = Nothing
        zip.KenGetInfo(0, code, ken, kana)
        Assert.Equal("東京都", ken)
        Assert.True(zip.FindTown("03-3211-1111", True, "13101", True) > 0)
        Dim zipcode As String = Nothing, town As String = Nothing, townKana As String = Nothing, city As String = Nothing
        zip.TownGetInfo(0, zipcode, town, townKana, city, ken)
        Assert.Equal("1000005", zipcode)
        Assert.Equal("丸の内", town)
        zip.Close()
    End Sub

    <Fact>
    Public Sub ANameWithNoNumberAfterItInTheArchiveKeyTextEndsTheSearch()
        Dim reader As Type = GetType(ZipDB).Assembly.GetType("ArchiveReader")
        Dim findNumber = reader.GetMethod("FindNumber", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Assert.Equal(-1, CInt(findNumber.Invoke(Activator.CreateInstance(reader, True), New Object() {"山田E", 0, "山田", 0UL})))
    End Sub

End Class
