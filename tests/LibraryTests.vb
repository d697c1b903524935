''' <summary>
''' Exercises library pieces outside the configurator: the regex-checked input dialog, the file
''' picker bound to a text box, the text logger that buffers lines and appends them to a dated file,
''' and the string, date, amount, image and XML extension helpers. Dialog tests queue their answers
''' with WhenShown before the blocking call, and a nested answer queued from inside an answer
''' catches the dialog that stays up after a refusal. The culture test restores the thread's culture
''' in a Finally block.
''' </summary>
Public Class InputTests
    Inherits FormTest

    <Fact>
    Public Sub OkReturnsTheTextThatMatchesAndCancelReturnsEmpty()
        Dim asked As String = Nothing
        WhenShown(Of GetUserInputValue)(Sub(dialog)
                                            asked = dialog.Text & "|" & dialog.TextBox1.Text
                                            dialog.TextBox1.Text = "42"
                                            dialog.btnOK.PerformClick()
                                        End Sub)
        ' The third argument becomes the dialog's caption and the fourth its starting text, as the
        ' next check shows.
        Assert.Equal("42", GetUserInputValue.GetStringMatchRegex("^\d+$", "Digits only", "How many?", "7"))
        Assert.Equal("How many?|7", asked)
        WhenShown(Of GetUserInputValue)(Sub(dialog) dialog.btnCancel.PerformClick())
        ' Cancel returns an empty string even though the box still holds the valid starting text
        ' 7.
        Assert.Equal("", GetUserInputValue.GetStringMatchRegex("^\d+$", "", "", "7"))
    End Sub

    <Fact>
    Public Sub TextThatDoesntMatchIsRefusedWithTheTipOrTheDefaultMessage()
        Dim refusals As New List(Of String)
        Dim answers As New List(Of String)
        For Each tip As String In {"Digits only", ""}
            ' OK on abc leaves a dialog showing, so a second answer is queued from inside the
            ' first to read the error and then enter a valid value.
            WhenShown(Of GetUserInputValue)(Sub(dialog)
                                                dialog.TextBox1.Text = "abc"
                                                dialog.btnOK.PerformClick()
                                                WhenShown(Of GetUserInputValue)(Sub(refused)
                                                                                    ' The error text on the box is the tip, or, with an
                                                                                    ' empty tip, a default message that quotes the
                                                                                    ' pattern.
                                                                                    refusals.Add(refused.ErrorProvider1.GetError(refused.TextBox1))
                                                                                    refused.TextBox1.Text = "42"
                                                                                    refused.btnOK.PerformClick()
                                                                                End Sub)
                                            End Sub)
            ' Only pattern and tip are passed, leaving the optional arguments at their defaults.
            answers.Add(GetUserInputValue.GetStringMatchRegex("^\d+$", tip))
        Next
        Assert.Equal({"Digits only", "Value you entered is not valid. the valid pattern is '^\d+$'"}, refusals)
        Assert.Equal({"42", "42"}, answers)
    End Sub
End Class

Public Class FileQueryTests
    Inherits FormTest

    <Fact>
    Public Sub TheLinkAndF5PutTheSavedFileIntoTheBoxAndOpenAgainInItsFolder()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' The picker reads and writes the box given as FileText, and F5 is raised on that box, so
        ' the picker must act on keys in the box it was given.
        Using host As New Form, box As New TextBox With {.Text = Path.Combine(folder, "old.txt")}, picker As New FileQuery
            picker.FileText = box
            host.Controls.AddRange({box, picker})
            host.Show()
            ' The dialog is found by its Save As title and answered by typing a name into its
            ' editable combo and clicking Save.
            Dim answer As Action(Of Form) = Sub(dialog)
                                                Dim controls As List(Of Control) = dialog.Controls.Cast(Of Control)().ToList()
                                                controls.OfType(Of ComboBox)().First(Function(name) name.DropDownStyle = ComboBoxStyle.DropDown).Text = "chosen.txt"
                                                controls.OfType(Of Button)().First(Function(button) button.Text = "Save").PerformClick()
                                            End Sub
            Dim pressF5 As Action = Sub() Raise(box, "OnKeyDown", New KeyEventArgs(Keys.F5))
            ' The link and F5 run in turn; each keeps the folder of the box's current file, so the
            ' result lands in the same folder both times.
            For Each open As Action In {Sub() Raise(picker.KryptonLinkLabel1, "OnClick", EventArgs.Empty), pressF5}
                WhenShown(answer, "Save As")
                open()
                Assert.Equal(Path.Combine(folder, "chosen.txt"), box.Text)
            Next
            ' A box of blanks opens in the current directory.
            box.Text = " "
            WhenShown(answer, "Save As")
            pressF5()
            ' With only blanks in the box, the dialog opens in the current directory.
            Assert.Equal(Path.Combine(Environment.CurrentDirectory, "chosen.txt"), box.Text)
        End Using
    End Sub
End Class

Public Class TextLoggerTests

    Private Shared Function ProductFolder(ByVal product As String) As String
        Return Path.Combine(FileIO.SpecialDirectories.MyDocuments, product)
    End Function

    Private Shared Function DaysLog(ByVal product As String) As String
        ' The day's file sits in the product's Log folder and is named by today's date in yyyyMMdd
        ' form followed by _Log.txt.
        Return Path.Combine(ProductFolder(product), "Log", Date.Today.ToString("yyyyMMdd") & "_Log.txt")
    End Function

    <Fact>
    Public Sub FlushAppendsTheLoggedLinesToTheDaysFileAndAnEmptyBufferWritesNothing()
        ' A random suffix gives this test its own product folder, so the file holds only its lines
        ' and can be deleted afterwards.
        Dim product As String = "TellaDexTest" & Path.GetRandomFileName()
        TextLogger.Flush(product)
        ' Flushing an empty buffer must not even create the folder.
        Assert.False(Directory.Exists(ProductFolder(product)))
        TextLogger.Log("first")
        TextLogger.Log("{0} and {1}", "second", 2)
        TextLogger.Flush(product)
        TextLogger.Log("third")
        TextLogger.Flush(product)
        Dim lines As String() = File.ReadAllLines(DaysLog(product))
        Directory.Delete(ProductFolder(product), True)
        ' Each line has a prefix ending in ': ', so only the part from the last ': ' is compared;
        ' the lines from both flushes end up in the same file.
        Assert.Equal({": first", ": second and 2", ": third"}, lines.Select(Function(line) line.Substring(line.LastIndexOf(": "))))
    End Sub

    <Fact>
    Public Sub AnExceptionIsLoggedAndFlushedByItself()
        ' Only text appended after the recorded length is checked, since the day's file may
        ' already hold earlier lines.
        Dim before As Integer = If(File.Exists(DaysLog("Lanletec")), File.ReadAllText(DaysLog("Lanletec")).Length, 0)
        TextLogger.Log(New InvalidOperationException("broken"))
        Assert.Contains(": broken", File.ReadAllText(DaysLog("Lanletec")).Substring(before))
        ' The exception line was flushed at once, leaving the buffer empty.
        Assert.Equal("", TextLogger.Text())
    End Sub
End Class

Public Class ExtensionsTests

    <Fact>
    Public Sub CodeHelpersSplitADottedCode()
        Const code As String = "Source.Export.Trigger.Out"
        ' For Source.Export.Trigger.Out, Leaf is the last part, Root the first, Child everything
        ' after the first, Parent the part before the last, and Family everything before the last.
        Assert.Equal({"Out", "Source", "Export.Trigger.Out", "Trigger", "Source.Export.Trigger"}, {Leaf(code), Root(code), Child(code), Parent(code), Family(code)})
        ' FormatNode brackets the last two parts, brackets a single part alone and gives a starred
        ' code as *; BoxBracketWithDot trims before bracketing, and Nothing brackets to an empty
        ' string.
        Assert.Equal({"[Trigger].[Out]", "[Out]", "*", "[x].", ""}, {FormatNode(code), FormatNode("Out"), FormatNode("Source.*"), BoxBracketWithDot(" x "), BoxBracket(Nothing)})
        Assert.Equal({True, False}, {hasFamily(code), hasFamily("Out")})
        Assert.Equal("", Root("Out"))
    End Sub

    <Fact>
    Public Sub TextHelpersMatchDumpAndRenameColumns()
        Assert.True(MatchesRegExp("abc123", "\d+"))
        ' An invalid pattern's ArgumentException reaches the caller instead of becoming False.
        Assert.Throws(Of ArgumentException)(Function() MatchesRegExp("abc", "("))
        Dim message As String = "Failed:" & Environment.NewLine
        ' Dump appends each message of the exception chain, outer first, each followed by a
        ' newline.
        Dump(New Exception("outer", New Exception("inner")), message)
        Assert.Equal(String.Join(Environment.NewLine, "Failed:", "outer", "inner", ""), message)
        ' DBColumnName puts an underscore before each capital after the first and upper-cases the
        ' result, so IDCard becomes I_D_CARD; PascalConv leaves the first letter of taiKhoan
        ' lower-case.
        Assert.Equal({"TAI_KHOAN", "I_D_CARD", "TaiKhoan", "taiKhoan"}, {"TaiKhoan".DBColumnName(), "IDCard".DBColumnName(), "TAI_KHOAN".PascalConv(), "taiKhoan".PascalConv()})
        Assert.Equal("SYSTEM.GLOBALIZATION.CULTURE", GetType(Globalization.CultureInfo).ToClassSchemaName())
    End Sub

    <Fact>
    Public Sub DatesAndAmountsFormat()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The invariant culture fixes the group and decimal separators that the amounts are
        ' compared with.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Try
            Assert.Equal("20261205", New Date(2026, 12, 5).ToSunDate())
            Assert.Equal(20261205130409L, New Date(2026, 12, 5, 13, 4, 9).ToDateTimeNumber())
            ' Positive amounts end in D and negative ones in C without a minus sign; zero gives a
            ' dash, and 0.5 gives .50D with no leading zero.
            Assert.Equal({"1,234.50D", "1,234.50C", "-", ".50D"}, {1234.5D.ToFinancialAmountWithDC(), (-1234.5D).ToFinancialAmountWithDC(), 0D.ToFinancialAmountWithDC(), 0.5D.ToFinancialAmountWithDC()})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub ImagesGoToBase64AndBackAndXmlChildrenAreInsertedOrUpdated()
        ' A 2 by 3 bitmap keeps its size through Base64 and back; text that is not an image gives
        ' Nothing, and a Nothing image gives an empty string.
        Dim text As String = New Bitmap(2, 3).ToBase64String(ImageFormat.Png)
        Assert.Equal(New Size(2, 3), text.ToImg().Size)
        Assert.Null("not an image".ToImg())
        Assert.Equal("", CType(Nothing, Image).ToBase64String(ImageFormat.Png))
        Dim store As XElement = <store><b>1</b></store>
        ' InsertUpdate replaces the existing child of the same name or appends a new one, and
        ' returns the element so calls chain.
        store.InsertUpdate(<b>2</b>).InsertUpdate(<c>3</c>)
        Assert.Equal("<store><b>2</b><c>3</c></store>", store.ToString(SaveOptions.DisableFormatting))
    End Sub
End Class
