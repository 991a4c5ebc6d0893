''' <summary>
''' Unit tests for the program's standalone helpers: version comparison, text splitting and
''' cleaning, a stateful text searcher, date clamping and parsing, file input and output, a
''' symmetric cipher, hashing, list and control utilities, and text-to-number parsing. Most tests
''' call shared methods with literal inputs and check their outputs, so they need no setup. The
''' ListView tests build their lists through NewList and dispose them with Using. The file test
''' works in a uniquely named temp folder and removes it at the end. The selection test saves two
''' global flags and restores them afterwards.
''' </summary>
Public Class HelperTests
    <Fact>
    Public Sub IsNewerVersionFindsOnlyANewerVersion()
        ' Only a strictly newer first argument gives True; equal versions and an older one both
        ' give False.
        Assert.True(IsNewerVersion("1.2.0.0", "1.1.9.9"))
        Assert.False(IsNewerVersion("1.1.9.9", "1.1.9.9"))
        Assert.False(IsNewerVersion("1.0", "1.1"))
    End Sub

    ' TextUtils with its e-mail matching (EmailValidator.GetMatches, TemplateEngine.ReplaceText).
    <Fact>
    Public Sub SplitWordsSeparatesTheFirstAddressFromTheName()
        ' SplitWords yields the name followed by the first address only: a second address is
        ' dropped, and the first keeps its original case. Text without any address gives an empty
        ' sequence.
        Assert.Equal({"Ann Smith", "ann@example.org"}, TextUtils.SplitWords("Ann Smith ann@example.org").ToArray())
        Assert.Equal({"Ann", "ANN@example.org"}, TextUtils.SplitWords("Ann ANN@example.org ann@example.org").ToArray())
        Assert.Empty(TextUtils.SplitWords("Ann Smith, no address"))
    End Sub

    <Fact>
    Public Sub CleanTextDropsCcMarkersAndRunsOfSpaces()
        ' In the first call a cc entry between two others disappears together with one separator.
        ' In the second, runs of spaces shrink to a single space, and a trailing run still leaves
        ' one space.
        Assert.Equal("a; b", StringCleaner.CleanText("a; cc; b", False, True))
        Assert.Equal("a b ", StringCleaner.CleanText("a    b  ", False, False))
    End Sub

    <Fact>
    Public Sub CapitalizeFirstRaisesTheFirstLetterAndLeavesEmptyText()
        ' CapitalizeFirst raises only the first letter and leaves later words lower case, while
        ' CapitalizeWords raises the first letter of each word. Empty text comes back empty
        ' instead of failing.
        Assert.Equal("Ann smith", TextCase.CapitalizeFirst("ann smith"))
        Assert.Equal(String.Empty, TextCase.CapitalizeFirst(String.Empty))
        Assert.Equal("Jane Doe", TextCase.CapitalizeWords("jane doe"))
    End Sub

    <Fact>
    Public Sub SqueezeWordsSetsCcMarkersApartAndKeepsPlainText()
        ' Plain text passes unchanged; for a comma and cc marker with no spaces, a space goes in
        ' before the comma and another after the semicolon.
        Assert.Equal("jane doe x", WordJoiner.SqueezeWords("jane doe x"))
        Assert.Equal("ann ,cc; bob", WordJoiner.SqueezeWords("ann,cc;bob"))
    End Sub

    <Fact>
    Public Sub TextSearcherFindsSuccessiveMatchesThenIsExhausted()
        ' The search starts at index 1 with the last argument True, so the "abc" at 0 is skipped.
        ' The case-insensitive match "ABC" at 3 comes first, then "abc" at 6.
        Dim search As New TextSearcher("abcABCabc", "abc", 1, True)
        search.FindNext()
        Assert.True(search.IsFound())
        Assert.Equal(3, search.Position())
        search.FindNext()
        Assert.Equal(6, search.Position())
        ' A third FindNext finds nothing past 6, which both clears IsFound and sets Exhausted.
        search.FindNext()
        Assert.False(search.IsFound())
        Assert.True(search.Exhausted())

        ' With False the search is case-sensitive, so "ABC" at 0 is passed over and the first
        ' match is at 3.
        Dim exact As New TextSearcher("ABCabc", "abc", 0, False)
        exact.FindNext()
        Assert.Equal(3, exact.Position())
        ' An empty search term leaves the searcher exhausted from construction, before any
        ' FindNext is called.
        Assert.True(New TextSearcher("abc", String.Empty, 0, True).Exhausted())
        ' With a single match, the second FindNext already exhausts the search.
        Dim one As New TextSearcher("ab", "a", 0, True)
        one.FindNext()
        one.FindNext()
        Assert.False(one.IsFound())
        Assert.True(one.Exhausted())
    End Sub

    <Fact>
    Public Sub DateHelperClampsPartsAndComparesDates()
        ' Out-of-range parts are clamped to the nearest valid value. Day 30 becomes the month's
        ' last day, 28; hour 25 becomes 23; minute -1 becomes 0; second 61 becomes 59.
        Assert.Equal(New Date(2023, 2, 28, 23, 0, 59), DateHelper.CreateDateClamped(2023, 2, 30, 25, -1, 61))
        ' Unparsable parts take their lowest value and numeric parts are clamped. "abc" as year
        ' gives 1, month 13 gives 12, day 40 gives 31 and hour "6.7" rounds to 7. The "x" and
        ' empty minute and second give 0.
        Assert.Equal(New Date(1, 12, 31, 7, 0, 0), DateHelper.BuildDateFromParts("abc", "13", "40", "6.7", "x", String.Empty))
        ' CompareDates returns 0, 1 or 2 when the first date is earlier than, equal to or later
        ' than the second.
        Assert.Equal(0, DateHelper.CompareDates(#1/1/2020#, #1/2/2020#))
        Assert.Equal(1, DateHelper.CompareDates(#1/1/2020#, #1/1/2020#))
        Assert.Equal(2, DateHelper.CompareDates(#1/2/2020#, #1/1/2020#))
        ' Unparsable text is reported as invalid and parses to Date.MinValue instead of throwing.
        Assert.False(DateHelper.IsValidDate("not a date"))
        Assert.Equal(Date.MinValue, DateHelper.ParseDate("not a date"))
    End Sub

    <Fact>
    Public Sub FileHelperWritesReadsAndSplitsPaths()
        ' A GUID in the folder name keeps repeated or parallel runs from sharing files.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "emailer-files-" & Guid.NewGuid().ToString("N"))
        ' EnsureDirectory returns False while the folder is missing and True once it exists. Since
        ' the first call made the folder, the second argument True creates it.
        Assert.False(FileHelper.EnsureDirectory(folder, True))
        Assert.True(FileHelper.EnsureDirectory(folder, False))
        Dim file As String = IO.Path.Combine(folder, "data.bin")
        FileHelper.WriteBytes(file, {1, 2, 3})
        Assert.Equal(New Byte() {1, 2, 3}, FileHelper.ReadBytes(file))
        ' IsFile is true only for an existing file, not for a directory or a missing path.
        Assert.True(FileHelper.IsFile(file))
        Assert.False(FileHelper.IsFile(folder))
        Assert.False(FileHelper.IsFile(IO.Path.Combine(folder, "missing")))
        FileHelper.WriteText(file, "one" & vbCrLf & "two")
        Assert.Equal(2, FileHelper.CountLines(file))
        ' Counting the lines of a missing file runs on a task with a ten-second limit, so a hang
        ' fails the test instead of blocking it. The expected count is 0.
        Dim missing As Threading.Tasks.Task(Of Integer) = Threading.Tasks.Task.Run(Function() FileHelper.CountLines(IO.Path.Combine(folder, "missing")))
        Assert.True(missing.Wait(10000))
        Assert.Equal(0, missing.Result)
        Assert.Equal("one|two", FileHelper.ReadLinesJoined(file, "|"))
        FileHelper.DeleteFile(file)
        ' After deletion ReadText gives an empty string instead of throwing. The folder is then
        ' empty, so Directory.Delete without recursion succeeds.
        Assert.Equal(String.Empty, FileHelper.ReadText(file))
        IO.Directory.Delete(folder)

        Assert.Equal("b.txt", FileHelper.GetFileName("C:\a\b.txt"))
        ' The directory part keeps its trailing backslash.
        Assert.Equal("C:\a\", FileHelper.GetDirectoryName("C:\a\b.txt"))
    End Sub

    ' The update check writes its info file to a path made of a hidden string, so an empty one.
    <Fact>
    Public Sub WriteBytesToAnEmptyPathIsIgnored()
        ' The test passes as long as no exception escapes; it asserts nothing else.
        FileHelper.WriteBytes(String.Empty, {1})
    End Sub

    <Fact>
    Public Sub TripleDesCipherDecryptsWhatItEncrypts()
        Dim cipher As New TripleDesCipher
        ' Thirteen bytes of text encrypt to 16, two whole 8-byte blocks, and the first 13 bytes of
        ' the result differ from the plain bytes.
        Dim data As Byte() = cipher.EncryptString("20260101,True")
        Assert.Equal(16, data.Length)
        Assert.NotEqual(Text.Encoding.UTF8.GetBytes("20260101,True"), data.Take(13).ToArray())
        ' A fresh instance decrypts the data, so new TripleDesCipher instances start with the same
        ' key. The string round trip keeps non-ASCII characters.
        Assert.Equal("20260101,True", New TripleDesCipher().DecryptBytes(data))
        Assert.Equal("día", cipher.DecryptString(cipher.EncryptToString("día")))
    End Sub

    <Fact>
    Public Sub TripleDesCipherWithAnotherKeyOrBadDataGivesNoText()
        Dim data As Byte() = New TripleDesCipher().EncryptString("secret text")
        Dim other As New TripleDesCipher
        ' SetKey takes 24 bytes, here the values 30 to 53. Decrypting under that key must not give
        ' the text back, and three bytes, less than one block, give an empty string instead of an
        ' exception.
        other.SetKey(Enumerable.Range(30, 24).Select(Function(b) CByte(b)).ToArray())
        Assert.NotEqual("secret text", other.DecryptBytes(data))
        Assert.Equal(String.Empty, New TripleDesCipher().DecryptBytes({1, 2, 3}))
    End Sub

    ' ListHelpers with its hashing (HashUtil.ComputeHash).
    <Fact>
    Public Sub JoinAndHashWrapsTheHashOfTheJoinedItems()
        ' JoinAndHash joins the items with "|" and hashes the result. It wraps the hash in the
        ' first character of the first item and the last character of the last item. An empty list
        ' gives an empty string.
        Assert.Equal("a" & HashUtil.ComputeHash("ab|cd") & "d", ListHelpers.JoinAndHash(New List(Of String) From {"ab", "cd"}))
        Assert.Equal(String.Empty, ListHelpers.JoinAndHash(New List(Of String)))
        ' The hash depends on item order and repeats for equal input, and BuildProfileKey is
        ' order-sensitive: swapping address and name gives another key.
        Assert.NotEqual(HashUtil.ComputeHash("ab|cd"), HashUtil.ComputeHash("cd|ab"))
        Assert.Equal(HashUtil.ComputeHash("x"), HashUtil.ComputeHash("x"))
        Assert.NotEqual(ListHelpers.BuildProfileKey("a@b.co", "Ann", "smtp", ""), ListHelpers.BuildProfileKey("Ann", "a@b.co", "smtp", ""))
    End Sub

    <Fact>
    Public Sub EnsureDelimitersAddsOnlyMissingBars()
        ' A bar is added only at an end that lacks one, and a lone "|" counts as both ends, so it
        ' is left as it is.
        Assert.Equal("|name|", ListHelpers.EnsureDelimiters("name"))
        Assert.Equal("|name|", ListHelpers.EnsureDelimiters("|name"))
        Assert.Equal("|", ListHelpers.EnsureDelimiters("|"))
    End Sub

    <Fact>
    Public Sub SelectIndicesSelectsTheGivenRowsAndEndsTheUpdate()
        ' Both flags are saved here and restored at the end, so this test leaves the global state
        ' as it found it.
        Dim flags = {FeatureFlags.DoubleTaskWinOpen, FeatureFlags.BoolConfirmDados}
        Using list As ListView = NewList({"a", "1"}, {"b", "2"}, {"c", "3"})
            list.Items(0).Selected = True
            ' BeginListUpdate disables the list and SelectIndices enables it again, so the two are
            ' used as a pair.
            ListHelpers.BeginListUpdate(list)
            Assert.False(list.Enabled)
            ' Index 9 is out of range and is skipped. The earlier selection of row 0 is replaced
            ' rather than added to.
            ListHelpers.SelectIndices(list, New List(Of Integer) From {2, 9})
            Assert.True(list.Enabled)
            Assert.Equal({2}, list.SelectedIndices.Cast(Of Integer).ToArray())
        End Using
        FeatureFlags.DoubleTaskWinOpen = flags(0)
        FeatureFlags.BoolConfirmDados = flags(1)
    End Sub

    <Fact>
    Public Sub ListViewExporterWritesOneLinePerRowWithEveryColumn()
        Using list As ListView = NewList({"a", "1"}, {"b"})
            ' The header line comes from the column headers, and a row with fewer subitems gets an
            ' empty last field. No line break follows the last row.
            Assert.Equal("Name;Value" & vbCrLf & "a;1" & vbCrLf & "b;", ListViewExporter.BuildListViewCsv(list, True, ";"))
        End Using
    End Sub

    <Fact>
    Public Sub FindItemIndexFindsTheFirstRowHoldingTheText()
        Using list As ListView = NewList({"ann", "x@y.org"}, {"bob", "bob@y.org"})
            ' The search looks in subitems as well as the first column and returns the first
            ' matching row. It is case-sensitive and gives -1 when nothing matches.
            Assert.Equal(1, ListViewSearch.FindItemIndex(list, "bob@"))
            Assert.Equal(0, ListViewSearch.FindItemIndex(list, "y.org"))
            Assert.Equal(-1, ListViewSearch.FindItemIndex(list, "BOB"))
        End Using
    End Sub

    <Fact>
    Public Sub SortComparerOrdersTextNumbersAndSizes()
        ' Plain text compares without regard to case. WholeNumber and Size compare numerically, so
        ' "10 KB" sorts after "9 KB", and Descending reverses the sign.
        Assert.True(New SortComparer(SortOrder.Ascending).Compare("Apple", "banana") < 0)
        Assert.Equal(0, New SortComparer(SortOrder.Ascending).Compare("ABC", "abc"))
        Assert.True(New SortComparer(SortOrder.Descending, "WholeNumber").Compare("3", "7") > 0)
        ' Empty text counts as 0. SortOrder.None makes every pair equal, while an undefined order
        ' value behaves as ascending.
        Assert.Equal(0, New SortComparer(SortOrder.Ascending, "WholeNumber").Compare(String.Empty, "0"))
        Assert.Equal(0, New SortComparer(SortOrder.None).Compare("a", "b"))
        Assert.True(New SortComparer(CType(7, SortOrder)).Compare("a", "b") < 0)
        Assert.True(New SortComparer(SortOrder.Ascending, "Size").Compare("10 KB", "9 KB") > 0)
        ' Text that is no number counts as zero.
        Assert.True(New SortComparer(SortOrder.Ascending, "WholeNumber").Compare("n/a", "5") < 0)
        Assert.True(New SortComparer(SortOrder.Ascending, "Size").Compare("? KB", "3 KB") < 0)
    End Sub

    <Fact>
    Public Sub SetControlsEnabledChangesAllButOrOnlyTheListedControls()
        ' The names of changed controls come back in lower case, and the listed names match them
        ' in any case.
        Using panel As New Panel With {.Name = "Panel"}
            Dim inner As New Panel With {.Name = "Inner"}
            inner.Controls.Add(New Button With {.Name = "Deep"})
            panel.Controls.Add(New Button With {.Name = "Keep"})
            panel.Controls.Add(inner)
            ' With mode 0 and the last argument True, every control except the listed ones is
            ' changed. This includes nested controls and the container itself.
            Dim changed = ControlStateHelper.SetControlsEnabled(panel, False, New List(Of String) From {"keep"}, 0, True)
            Assert.Equal({"deep", "inner", "panel"}, changed.OrderBy(Function(n) n).ToArray())
            ' In mode 1 only listed names are touched, and with the last argument False the nested
            ' "deep" is not reached, so nothing changes.
            changed = ControlStateHelper.SetControlsEnabled(panel, True, New List(Of String) From {"deep"}, 1, False)
            Assert.Empty(changed)
        End Using
        Using menu As New MenuStrip
            Dim top As New ToolStripMenuItem With {.Name = "Top"}
            top.DropDownItems.Add(New ToolStripMenuItem With {.Name = "Sub"})
            menu.Items.Add(top)
            ' On a menu strip the same call walks the drop-down items, changing "sub" and leaving
            ' its parent enabled.
            Assert.Equal({"sub"}, ControlStateHelper.SetControlsEnabled(menu, False, New List(Of String) From {"sub"}, 1, True).ToArray())
            Assert.False(top.DropDownItems(0).Enabled)
            Assert.True(top.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DisableTabStopsReachesNestedControlsOnlyWhenRecursive()
        Using panel As New Panel
            Dim inner As New Panel
            inner.Controls.Add(New TextBox)
            panel.Controls.Add(inner)
            ' Without recursion only the direct children lose their tab stop; with recursion the
            ' nested controls lose it too.
            TabStopDisabler.DisableTabStops(panel, False)
            Assert.False(inner.TabStop)
            Assert.True(inner.Controls(0).TabStop)
            TabStopDisabler.DisableTabStops(panel, True)
            Assert.False(inner.Controls(0).TabStop)
        End Using
    End Sub

    <Fact>
    Public Sub LocaleAndEncodingFollowTheSystem()
        ' Both helpers follow the current culture's decimal separator and the default encoding's
        ' web name.
        Assert.Equal(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, LocaleHelper.GetDecimalSeparator())
        Assert.Equal(Text.Encoding.Default.WebName, EncodingInfo.DefaultEncodingName())
    End Sub

    <Fact>
    Public Sub IntParserReadsNumbersAndTextFlags()
        ' Unparsable text gives -1. For flags, "True" reads as True, while "false" and "yes" read
        ' as False.
        Assert.Equal(12, IntParser.ToInteger("12"))
        Assert.Equal(-1, IntParser.ToInteger("twelve"))
        Assert.True(IntParser.ToBoolean("True"))
        Assert.False(IntParser.ToBoolean("false"))
        Assert.False(IntParser.ToBoolean("yes"))
    End Sub

    ''' <summary>
    ''' Builds a details-view list with the columns Name and Value. Each row array becomes one item
    ''' whose extra strings are subitems, and the caller owns and disposes the list.
    ''' </summary>
    Private Shared Function NewList(ParamArray rows As String()()) As ListView
        Dim list As New ListView With {.View = View.Details}
        list.Columns.Add("Name")
        list.Columns.Add("Value")
        For Each row In rows
            list.Items.Add(New ListViewItem(row))
        Next
        Return list
    End Function
End Class
