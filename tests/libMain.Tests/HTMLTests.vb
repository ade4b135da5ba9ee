Imports System.Web.UI.WebControls
Imports Xunit
Imports libMain

' libHTML's control factories, rendered to HTML as a page renders them.
Public Class HTMLTests

    <Fact>
    Sub TextFactories_RenderTheirMarkup()
        Assert.Equal("<LI>", Html(libHTML.LI()))
        Assert.Equal("<BR><BR><BR>", Html(libHTML.BR(3)))
        ' A count of zero renders no markup at all.
        Assert.Equal("", Html(libHTML.BR(0)))
        Assert.Equal("&nbsp;&nbsp;", Html(libHTML.SPACE(2)))
        ' The text goes out unencoded, so &nbsp; stays an entity; the bold flag becomes a
        ' font-weight style.
        Assert.Equal("<span style=""font-weight:bold;"">Name &nbsp;</span>", Html(libHTML.TEXT("Name &nbsp;", True)))
        Assert.Equal("<b>x</b>", Html(libHTML.addLiteral("lit", "<b>x</b>")))
        ' The fourth and fifth arguments add bold and the color Red to the style, next to the
        ' class.
        Assert.Equal("<span id=""lbl"" class=""note"" style=""color:Red;font-weight:bold;"">Hi</span>", Html(libHTML.AddLabel("lbl", "Hi", "note", True, "Red")))
    End Sub

    <Fact>
    Sub InputFactories_RenderTheirState()
        Assert.Equal("<input id=""cb"" type=""checkbox"" name=""cb"" checked=""checked"" /><label for=""cb"">Agree</label>", Html(libHTML.addCheckBox("cb", "Agree", "on")))
        ' An empty value leaves the box unchecked, while "on" checks it.
        Assert.False(libHTML.addCheckBox("cb", "Agree", "").Checked)
        ' The radio button's value is its own id.
        Assert.Equal("<input id=""rb"" type=""radio"" name=""rb"" value=""rb"" checked=""checked"" /><label for=""rb"">Yes</label>", Html(libHTML.AddRadio("rb", "Yes", "on")))
        Assert.Equal("<input type=""text"" value=""abc"" name=""tb"" id=""tb"" class=""formelementsmed"" />", Html(libHTML.AddTextBox("tb", "abc")))
        ' A third argument of 0 gives a box that renders nothing.
        Assert.Equal("", Html(libHTML.AddTextBox("tb", "abc", "0")))
        Assert.Equal("<input type=""submit"" name=""go"" value=""Go"" id=""go"" class=""generalbutton"" />", Html(libHTML.AddButton("go", "Go")))
        Assert.Contains("OnClick=""return check();"" src=""go.gif"" alt=""Go""", Html(libHTML.AddImageButton("ib", "Go", "go.gif", "return check();")))
        Dim tf As RadioButtonList = libHTML.AddTrueFalse("tf")
        Assert.Equal({"True", "False"}, tf.Items.Cast(Of ListItem).Select(Function(i) i.Value).ToArray())
        ' Neither choice is selected at first.
        Assert.Equal(-1, tf.SelectedIndex)
        ' The class is the given nav with _bold added, because the bold flag is True.
        Assert.Equal("<a id=""hl"" class=""nav_bold"" href=""x.aspx"" target=""_top""><img src=""x.gif"" alt=""Home"" /></a>", Html(libHTML.AddHyperLink("hl", "Home", True, "nav", "x.aspx", "_top", "x.gif")))
    End Sub

    <Fact>
    Sub TableFactories_BuildRowsAndCells()
        Dim t As Table = libHTML.AddTable_Selvovik(4)
        Assert.Equal(BorderStyle.Solid, t.BorderStyle)
        t.Rows.Add(libHTML.addHR(3, 80, 2, "line"))
        t.Rows.Add(libHTML.addBlankRow())
        t.Rows.Add(libHTML.AddFullRow_Selvovik(2, "Total"))
        Dim r As TableRow = libHTML.AddRow()
        r.Cells.Add(libHTML.AddHeaderCell(2, 3))
        r.Cells.Add(libHTML.AddCell(4))
        t.Rows.Add(r)
        Dim s As String = Html(t)
        ' addHR(3, 80, 2, line) gives a cell spanning 3 columns holding a rule of width 80%, size
        ' 2 and class line.
        Assert.Contains("<td colspan=""3"" rowspan=""1""><span style=""font-weight:normal;""><hr width=80% size=2 class=line></span></td>", s)
        Assert.Contains("<td align=""center"" style=""border-style:None;""><span style=""font-weight:normal;"">&nbsp;</span></td>", s)
        Assert.Contains("<td colspan=""2"" rowspan=""1""><span style=""font-weight:normal;"">Total</span></td>", s)
        ' AddHeaderCell(2, 3) spans two columns and three rows, left aligned and unwrapped;
        ' AddCell(4) spans four columns and one row.
        Assert.Contains("<th align=""left"" colspan=""2"" rowspan=""3"" style=""border-style:None;white-space:nowrap;""></th><td colspan=""4"" rowspan=""1""></td>", s)
        ' A plain AddTable has a cell padding of 1.
        Assert.Equal(1, libHTML.AddTable().CellPadding)
    End Sub
End Class
