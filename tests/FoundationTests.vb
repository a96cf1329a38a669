' The shared modules of 001_Reports: value helpers, rounding, eras, the database module with its hidden
' connection string, the resource placeholder and the XML builders.
Public Class FoundationTests

    <Fact>
    Public Sub ValueHelpers_FallBackOnNullEmptyAndDbNull()
        ' DBNull and "" fall back to the given default; "12" with no default given parses to 12.
        Assert.Equal(5, AppHelpers.ToIntegerOrDefault(DBNull.Value, 5))
        Assert.Equal(3, AppHelpers.ToIntegerOrDefault("", 3))
        Assert.Equal(12, AppHelpers.ToIntegerOrDefault("12"))
        ' Nothing gives New Date(0), the zero-tick date, and not an exception.
        Assert.Equal(New Date(0), AppHelpers.ToDateOrDefault(Nothing))
        Assert.Same(DBNull.Value, AppHelpers.ValueOrDbNull(""))
        Assert.Equal("x", AppHelpers.ToStringOrDefault("x", "y"))
    End Sub

    <Fact>
    Public Sub RoundNumber_RoundsHalfUpTruncatesAndCeilsAwayFromZero()
        ' The third argument picks the mode. Mode 1 rounds halves away from zero: 2.5 becomes 3,
        ' -2.5 becomes -3, and 1.25 at one digit becomes 1.3.
        Assert.Equal(3D, CDec(AppHelpers.RoundNumber(2.5D, 0, 1)))
        Assert.Equal(-3D, CDec(AppHelpers.RoundNumber(-2.5D, 0, 1)))
        Assert.Equal(1.3D, CDec(AppHelpers.RoundNumber(1.25D, 1, 1)))
        ' Mode 2 truncates toward zero (-2.9 becomes -2); mode 3 rounds away from zero (-2.1
        ' becomes -3).
        Assert.Equal(-2D, CDec(AppHelpers.RoundNumber(-2.9D, 0, 2)))
        Assert.Equal(-3D, CDec(AppHelpers.RoundNumber(-2.1D, 0, 3)))
        Assert.Same(DBNull.Value, AppHelpers.RoundNumber(DBNull.Value, 0, 1))
    End Sub

    <Fact>
    Public Sub RoundToMultiple_CeilsOrFloorsToTheUnit()
        ' Rounding to a unit of 100: mode 1 raises 1234 to 1300 and mode 2 lowers it to 1200.
        Assert.Equal(1300D, CDec(AppHelpers.RoundToMultiple(1234, 100, 1)))
        Assert.Equal(1200D, CDec(AppHelpers.RoundToMultiple(1234, 100, 2)))
        ' A unit of 0 gives DBNull and not a division error.
        Assert.Same(DBNull.Value, AppHelpers.RoundToMultiple(1234, 0, 1))
    End Sub

    <Fact>
    Public Sub Arithmetic_TreatsDbNullAsMissing()
        Assert.Same(DBNull.Value, AppHelpers.SumValues(DBNull.Value, DBNull.Value))
        ' DBNull operands are skipped: DBNull + 1 + 2 is 3, and DBNull - 1 - 2 is -3, starting
        ' from 0; only all-DBNull input gives DBNull.
        Assert.Equal(3D, CDec(AppHelpers.SumValues(DBNull.Value, 1, 2)))
        Assert.Equal(-3D, CDec(AppHelpers.SubtractValues(DBNull.Value, 1, 2)))
        ' Multiplying and dividing give DBNull when an operand is DBNull or a divisor is 0.
        Assert.Same(DBNull.Value, AppHelpers.MultiplyValues(2, DBNull.Value))
        Assert.Same(DBNull.Value, AppHelpers.DivideValues(10, 0))
        ' Later arguments are further divisors: 10 / 2 / 2 is 2.5.
        Assert.Equal(2.5D, CDec(AppHelpers.DivideValues(10, 2, 2)))
    End Sub

    <Fact>
    Public Sub CompareVersionStrings_ComparesNumericParts()
        ' Parts compare as numbers and a missing part counts as 0: "1.2.0" equals "1.2", and
        ' "1.10" is above "1.9" because 10 > 9.
        Assert.Equal(0, AppHelpers.CompareVersionStrings("1.2.0", "1.2"))
        Assert.Equal(1, AppHelpers.CompareVersionStrings("1.10", "1.9"))
        Assert.Equal(-1, AppHelpers.CompareVersionStrings("1.2", "1.2.1"))
    End Sub

    <Fact>
    Public Sub Eras_FollowTheJapaneseCalendar()
        ' 1995 is in Heisei, the fourth era counted from Meiji, and is its seventh year, 1989
        ' being year 1.
        Assert.Equal(4, AppHelpers.GetJapaneseEra(#6/1/1995#))
        Assert.Equal(7, AppHelpers.GetJapaneseEraYear(#6/1/1995#))
        ' A bare year 2019 is counted in Heisei, giving 31.
        Assert.Equal(31, AppHelpers.GetJapaneseEraYear(2019))
        Assert.Equal("平成", AppHelpers.GetJapaneseEraName(#6/1/1995#))
    End Sub

    <Fact>
    Public Sub ParseEraDate_ReadsMonthAndDayAndRejectsTextWithoutAnEraAndImpossibleDays()
        ' The era letter, era year 28, month 5 and day 3 give 2016-05-03.
        Assert.Equal(#5/3/2016#, AppHelpers.ParseEraDate("H28.5.3", 2016, 4))
        ' Text without an era letter and an impossible date both give the default Date, which
        ' Nothing equals here.
        Assert.Equal(Nothing, AppHelpers.ParseEraDate("28", 2016, 4))
        Assert.Equal(Nothing, AppHelpers.ParseEraDate("H4", 2016, 1))
    End Sub

    <Fact>
    Public Sub Database_StopsAtTheMissingInstallFolder()
        ' No install folder on this machine (its registry key and config file names are hidden): the module
        ' can't build its connection string, so nothing reaches a database.
        Dim ex = Assert.Throws(Of TypeInitializationException)(Sub() Database2.OpenConnection())
        ' The initializer failure wraps an ArgumentException from building the connection string.
        Assert.IsType(Of ArgumentException)(ex.InnerException)
        Assert.Throws(Of TypeInitializationException)(Sub() ReportHelpers.LoadCompanyInfo())
        ' LoadCompanyInfo fails in the same initializer, while IsRegistered reports False instead
        ' of throwing.
        Assert.False(ReportHelpers.IsRegistered(2016))
    End Sub

    <Fact>
    Public Sub AppIconAndImage_ComeFromTheEmbeddedPlaceholder()
        Using ic As Icon = ReportHelpers.GetAppIcon()
            ' The embedded placeholder is 32 pixels square, as an icon and as an image.
            Assert.Equal(32, ic.Width)
        End Using
        Using img As Image = ReportHelpers.GetAppImage()
            Assert.Equal(32, img.Height)
        End Using
    End Sub

    <Fact>
    Public Sub XmlBuilders_BuildATree()
        Dim doc As New DocumentBuilder()
        doc.AppendDeclaration("1.0", "UTF-8", Nothing)
        Dim root As ElementBuilder = doc.AppendRootElement("申告")
        Dim item As ElementBuilder = root.AppendElement("金額")
        item.AddAttribute("id", "A1")
        ' The integer 1200 is written as its text.
        item.AppendText(1200)
        ' AppendText returns Nothing for "" and for DBNull, and such elements serialise as empty
        ' tags.
        Assert.Null(root.AppendElement("空").AppendText(""))
        Assert.Null(root.AppendElement("無").AppendText(DBNull.Value))
        ' OuterXml has no whitespace between nodes, and the declaration's Nothing argument leaves
        ' out standalone.
        Assert.Equal("<?xml version=""1.0"" encoding=""UTF-8""?><申告><金額 id=""A1"">1200</金額><空 /><無 /></申告>", doc.OuterXml)
    End Sub

End Class
