Imports System.Web.UI.WebControls
Imports Xunit
Imports libMain

' Utilities' text, number, date, page and file helpers.
Public Class UtilitiesTests

    <Fact>
    Sub PadLeft_PadsToWidth_AndLeavesWiderTextAlone()
        ' Fill goes on the left up to the width, with spaces when no fill is given; text already
        ' wider, like five characters at width 3, comes back uncut.
        Assert.Equal("007", Utilities.PadLeft("7", 3, "0"))
        Assert.Equal("  ab", Utilities.PadLeft("ab", 4))
        Assert.Equal("12345", Utilities.PadLeft("12345", 3, "0"))
    End Sub

    <Fact>
    Sub qnum_GivesTenCharactersWithoutSeparators()
        ' Only the length and the lack of space, colon and slash are checked; two back-to-back
        ' calls must still differ.
        Dim q As String = Utilities.qnum()
        Assert.Equal(10, q.Length)
        Assert.DoesNotContain(" ", q)
        Assert.DoesNotContain(":", q)
        Assert.DoesNotContain("/", q)
        Assert.NotEqual(Utilities.qnum(), Utilities.qnum())
    End Sub

    <Fact>
    Sub nz_ReturnsTheTextOrTheDefault()
        Assert.Equal("x", Utilities.nz("x", "y"))
        ' Empty text gives the default, returned as text even when it is passed as the number 0.
        Assert.Equal("0", Utilities.nz("", 0))
        Assert.Equal("5", Utilities.nz("5", 0))
    End Sub

    <Fact>
    Sub roundNum_RoundsHalfUp()
        Assert.Equal(2, Utilities.roundNum(2.2))
        Assert.Equal(5, Utilities.roundNum(4.6))
        ' 2.5 becoming 3 separates half-up from banker's rounding, which would give 2.
        Assert.Equal(3, Utilities.roundNum(2.5))
        Assert.Equal(3, Utilities.roundNum(3))
    End Sub

    <Fact>
    Sub formatCrtDate_GivesMonthDayYear_OrEmpty()
        Assert.Equal("3/5/2007", Utilities.formatCrtDate("2007-03-05"))
        Assert.Equal("", Utilities.formatCrtDate("soon"))
        Assert.Equal("", Utilities.formatCrtDate(""))
    End Sub

    <Fact>
    Sub formatCurr_PreparesForTheDatabaseAndForTheUser()
        ' The results depend on the thread culture, so en-US is pinned and Finally restores the
        ' caller's culture even if an assertion fails.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' Mode 1 strips spaces, the dollar sign and grouping for SQL; blank text in mode 1 and
            ' non-numeric text in mode 2 both give the literal NULL.
            Assert.Equal("1234.50", Utilities.formatCurr(" $1,234.50 ", 1))
            Assert.Equal("NULL", Utilities.formatCurr("  ", 1))
            Assert.Equal("$1,234.50", Utilities.formatCurr("1234.5", 2))
            Assert.Equal("NULL", Utilities.formatCurr("abc", 2))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Sub Alert_EscapesTheMessageForScript()
        Assert.Equal("<script language='javascript'>alert('It\u0027s \u003cok\u003e')</script>", Utilities.Alert("It's <ok>"))
    End Sub

    <Fact>
    Sub DisablePageControls_DisablesNestedControls_ButNotDerivedTypes()
        Dim outer As New Panel()
        Dim inner As New Panel()
        Dim tb As New TextBox(), dd As New DropDownList(), cb As New CheckBox(), rb As New RadioButton()
        inner.Controls.Add(tb)
        inner.Controls.Add(dd)
        outer.Controls.Add(inner)
        outer.Controls.Add(cb)
        outer.Controls.Add(rb)
        ' RadioButton derives from CheckBox yet stays enabled, so a derived type does not count;
        ' the nested Panel itself is left enabled.
        Utilities.DisablePageControls(outer.Controls)
        Assert.False(tb.Enabled)
        Assert.False(dd.Enabled)
        Assert.False(cb.Enabled)
        Assert.True(rb.Enabled)
        Assert.True(inner.Enabled)
    End Sub

    <Fact>
    Sub WipeFile_OverwritesAndDeletes_OrReturnsFalse()
        Dim f As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(f, "secret")
        Assert.True(Utilities.WipeFile(f, 3))
        Assert.False(IO.File.Exists(f))
        ' A second call on the deleted file returns False instead of throwing.
        Assert.False(Utilities.WipeFile(f, 3))
    End Sub

    <Fact>
    Sub FormatCSZ_AndFormatPhone_JoinTheParts()
        Assert.Equal("Springfield, IL  62701" & vbCrLf, Utilities.FormatCSZ("Springfield", "IL", "62701"))
        Assert.Equal(vbCrLf, Utilities.FormatCSZ("", " ", ""))
        Assert.Equal("(555) 123-4567", Utilities.FormatPhone("555", "123", "4567"))
        ' With no area code the parentheses go but the hyphen stays; with all parts empty the
        ' result is Nothing, not empty text.
        Assert.Equal("123-", Utilities.FormatPhone("", "123", ""))
        Assert.Null(Utilities.FormatPhone("", "", ""))
    End Sub
End Class
