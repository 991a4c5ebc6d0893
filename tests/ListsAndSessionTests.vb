''' <summary>
''' The main window's four lists and their dialogs, and saving the session. The dialogs are
''' modal: a timer fills the open dialog and presses its button, as a user would.
''' </summary>
Public Class ListsAndSessionTests
    Implements IDisposable

    ''' <summary>The program's own last-chance handlers, as Sub Main registers them.</summary>
    Shared Sub New()
        ' A shared constructor runs before the first test of the class, so the handlers are in
        ' place before any window opens.
        ExceptionHandlers.Register()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing the main form after each test means the next access to it creates a new one.
        AppHost.Forms.MainForm = Nothing
    End Sub

    Private Shared Function NewMainWindow() As MainForm
        ' Every shared collection is emptied first. The tests assert on these collections after
        ' using the dialogs, and leftovers from another test would change those results.
        SharedState.NameRecords.Clear() : SharedState.Profiles.Clear() : SharedState.DomPatternsAll.Clear()
        SharedState.UsedKeys.Clear() : SharedState.UsedTitles.Clear() : SharedState.EmailsAdicionados.Clear()
        SharedState.Attachments.Clear() : SharedState.EmailsSalvos.Clear()
        ' Setting the form to Nothing and then reading it again yields a new main window. It is
        ' shown so that its buttons can be clicked.
        AppHost.Forms.MainForm = Nothing
        AppHost.Forms.MainForm.Show()
        Return AppHost.Forms.MainForm
    End Function

    ''' <summary>
    ''' Clicks the button, and once its dialog of type T has been open for the given ticks of 50 ms,
    ''' hands it to act.
    ''' </summary>
    Private Shared Sub WithDialog(Of T As Form)(button As Object, act As Action(Of T), Optional ticks As Integer = 1)
        Dim found As T = Nothing
        Dim failure As Exception = Nothing
        ' A WinForms timer ticks on the UI thread, and that thread keeps pumping messages inside
        ' the modal dialog's loop. That is what lets the dialog be reached while PerformClick is
        ' still blocked.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Each tick counts down, and only when the count reaches zero
                                   ' are the open forms searched, so a slow dialog can be given
                                   ' more ticks.
                                   ticks -= 1
                                   If ticks > 0 Then Return
                                   For Each f As Form In Application.OpenForms
                                       ' The main window is skipped because it is visible too and
                                       ' matches when T is Form. The last visible match wins.
                                       If TypeOf f Is T AndAlso f.Visible AndAlso f IsNot AppHost.Forms.MainForm Then found = DirectCast(f, T)
                                   Next
                                   ' If no dialog is open yet, the timer keeps running and looks
                                   ' again on the next tick.
                                   If found Is Nothing Then Return
                                   timer.Stop()
                                   Try
                                       act(found)
                                   Catch ex As Exception
                                       ' A failing action is stored and its dialog closed, so the
                                       ' modal loop ends and PerformClick returns. The exception
                                       ' is rethrown afterwards on the test's own path.
                                       failure = ex
                                       found.Close()
                                   End Try
                               End Sub
        timer.Start()
        ' CallByName accepts both buttons and menu items, since each has PerformClick. For a
        ' control that opens a modal dialog, this returns only after the dialog closes.
        CallByName(button, "PerformClick", CallType.Method)
        timer.Dispose()
        If failure IsNot Nothing Then Throw failure
        ' If no dialog of type T ever appeared, PerformClick returned at once and found is still
        ' Nothing, so the test fails here.
        Assert.NotNull(found)
    End Sub

    ''' <summary>Fills a dialog's boxes, notes whether OK is enabled, then presses OK or Cancel.</summary>
    Private Shared Function Fill(dialog As Form, ok As Button, cancel As Button, ParamArray boxes() As Object) As Boolean
        ' boxes holds pairs of control and value. Text boxes take the value as text, and any other
        ' control is treated as a radio button.
        For i As Integer = 0 To boxes.Length - 1 Step 2
            If TypeOf boxes(i) Is TextBox Then CType(boxes(i), TextBox).Text = CStr(boxes(i + 1)) Else CType(boxes(i), RadioButton).Checked = CBool(boxes(i + 1))
        Next
        ' OK is read after filling, because its state reflects the entered values. When it is
        ' disabled the input was refused, and Cancel closes the dialog so the modal call returns.
        Dim enabled As Boolean = ok.Enabled
        If enabled Then ok.PerformClick() Else cancel.PerformClick()
        Return enabled
    End Function

    Private Shared Function Rows(list As ListView) As String
        ' Each row becomes its cell texts joined by "/", and rows are joined by ";", so one string
        ' can be compared against a whole list.
        Return String.Join(";", list.Items.Cast(Of ListViewItem).Select(Function(r) String.Join("/", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
    End Function

    <Fact>
    Public Sub SendersAreAddedModifiedAndRefusedTwice()
        Dim main As MainForm = NewMainWindow()
        main.Tabs.SelectedTab = main.TabDePara
        Dim okStates As New List(Of Boolean)
        Dim add = Sub(server As String, name As String, address As String)
                      WithDialog(Of EmailSettingsForm)(main.BotAdicRemetente, Sub(d) okStates.Add(Fill(d, d.OkButton, d.AbortButton,
                          d.SmtpServerBox, server, d.FromNameBox, name, d.SmtpUserBox, "ann", d.FromAddressBox, address, d.PasswordBox, "pw")))
                  End Sub
        add("smtp.a.org", "Ann", "ann@a.org")
        add("smtp.b.org", "Bob", "bob@b.org")
        ' The third sender repeats the first and the fourth has an address without "@", so only
        ' the first two leave OK enabled.
        add("smtp.a.org", "Ann", "ann@a.org")
        add("smtp.c.org", "Cy", "cy.c.org")
        Assert.Equal({True, True, False, False}, okStates)
        Assert.Equal("ann@a.org/Ann/smtp.a.org/;bob@b.org/Bob/smtp.b.org/", Rows(main.TabelaRemetentes))
        main.TabelaRemetentes.Items(1).Selected = True
        ' Only the name is changed; the server and password keep the selected row's values.
        WithDialog(Of EmailSettingsForm)(main.BotModifRemetente, Sub(d) Fill(d, d.OkButton, d.AbortButton, d.FromNameBox, "Robert"))
        Assert.Equal("ann@a.org/Ann/smtp.a.org/;bob@b.org/Robert/smtp.b.org/", Rows(main.TabelaRemetentes))
        ' The profile is now filed under the key built from the new name, and the old key is gone,
        ' since only two profiles remain.
        Dim profile As ProfileData = SharedState.Profiles(ListHelpers.BuildProfileKey("bob@b.org", "Robert", "smtp.b.org", ""))
        Assert.Equal("pw", profile.Password)
        Assert.Equal(2, SharedState.Profiles.Count)
    End Sub

    <Fact>
    Public Sub RecipientsAreAddedModifiedAndRefusedTwice()
        Dim main As MainForm = NewMainWindow()
        main.Tabs.SelectedTab = main.TabDePara
        Dim okStates As New List(Of Boolean)
        Dim add = Sub(name As String, address As String)
                      WithDialog(Of EmailEditDialog)(main.BotParaAdicEmail, Sub(d) okStates.Add(Fill(d, d.BotOK, d.BotCancelar, d.BoxNome, name, d.BoxEmail, address)))
                  End Sub
        add("Ann", "ann@a.org")
        add("Bob", "bob@b.org")
        ' A repeated address, an address without "@" and an empty address are each refused.
        add("Ann", "ann@a.org")
        add("Cy", "cy.c.org")
        add("Cy", "")
        Assert.Equal({True, True, False, False, False}, okStates)
        main.TabelaEmailsPara.Items(0).Selected = True
        ' Changing the address moves the saved entry to the new key and keeps its name.
        WithDialog(Of EmailEditDialog)(main.BotParaModifEmail, Sub(d) Fill(d, d.BotOK, d.BotCancelar, d.BoxEmail, "anna@a.org"))
        Assert.Equal("anna@a.org/Ann;bob@b.org/Bob", Rows(main.TabelaEmailsPara))
        Assert.Equal({"anna@a.org", "bob@b.org"}, SharedState.EmailsSalvos.Keys.OrderBy(Function(k) k))
        Assert.Equal("Ann", SharedState.EmailsSalvos("anna@a.org").Value)
    End Sub

    <Fact>
    Public Sub VariablesShowRepetitionsAndAreModified()
        Dim main As MainForm = NewMainWindow()
        main.Tabs.SelectedTab = main.TabEmail
        Dim okStates As New List(Of Boolean)
        Dim add = Sub(name As String, values As String, repeat As Boolean)
                      WithDialog(Of SubstitutionDialog)(main.BotAdicVarSubst, Sub(d) okStates.Add(Fill(d, d.OkButton, d.CancelActionButton,
                          d.VariableNameBox, name, d.ValuesToReplaceBox, values, d.WithRepetitionsRadio, repeat, d.WithoutRepetitionsRadio, Not repeat)))
                  End Sub
        ' "@Man" is stored as "man", so the later "man" is refused. "@Ser" and a variable with
        ' empty values are refused too.
        add("@Man", "guy|fellow", True)
        add("colour", "red" & vbCrLf & "blue", False)
        add("man", "x", True)
        add("@Ser", "x", True)
        add("day", "", True)
        Assert.Equal({True, True, False, False, False}, okStates)
        ' Values keep their separators and line breaks as they were entered.
        Assert.Equal("man/With repetitions/guy|fellow;colour/Without repetitions/red" & vbCrLf & "blue", Rows(main.TabelaVarSubst))
        main.TabelaVarSubst.Items(0).Selected = True
        ' Only the radio button changes. The row and the name record then show no repetitions, and
        ' the record is keyed by the name between bars.
        WithDialog(Of SubstitutionDialog)(main.BotModifVarSubst, Sub(d) okStates.Add(Fill(d, d.OkButton, d.CancelActionButton, d.WithoutRepetitionsRadio, True)))
        Assert.Equal("man/Without repetitions/guy|fellow", Rows(main.TabelaVarSubst).Split(";"c)(0))
        Assert.Equal(NameRecord.Account.semRepeticoes, SharedState.NameRecords("|man|").Repetition)
    End Sub

    <Fact>
    Public Sub SubjectsAreAddedModifiedAndRefusedTwice()
        Dim main As MainForm = NewMainWindow()
        main.Tabs.SelectedTab = main.TabEmail
        Dim okStates As New List(Of Boolean)
        ' The repeated subject and the empty one are refused.
        For Each subject As String In {"Spring sale", "News", "News", ""}
            WithDialog(Of TitleEditDialog)(main.BotAdicAssunto, Sub(d) okStates.Add(Fill(d, d.OkButton, d.CancelButton, d.TitleBox, subject)))
        Next
        Assert.Equal({True, True, False, False}, okStates)
        main.TabelaAssuntosEmail.Items(1).Selected = True
        WithDialog(Of TitleEditDialog)(main.BotModifAssunto, Sub(d) Fill(d, d.OkButton, d.CancelButton, d.TitleBox, "Summer news"))
        Assert.Equal("Spring sale;Summer news", Rows(main.TabelaAssuntosEmail))
        ' UsedTitles follows the list, with the modified subject replacing the old one in its
        ' place.
        Assert.Equal({"Spring sale", "Summer news"}, SharedState.UsedTitles)
    End Sub

    <Fact>
    Public Sub SavingTheSessionWritesEveryOptionDelimited()
        Dim main As MainForm = NewMainWindow()
        main.Tabs.SelectedTab = main.TabEmail
        WithDialog(Of TitleEditDialog)(main.BotAdicAssunto, Sub(d) Fill(d, d.OkButton, d.CancelButton, d.TitleBox, "Sale now!"))
        main.BoxCorpoEmail.Text = "Hi"
        ' An index of -1 is written as "-1", as the check on the saved fields shows.
        main.ComboPrioridade.SelectedIndex = -1 : main.ComboPrivacidade.SelectedIndex = -1
        main.CheckPedirReciboLeitura.Checked = True : main.CheckPedirReciboEntrega.Checked = False
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
        ' Presetting FileName lets the save dialog be accepted without typing a path.
        main.DiagGuardarFicheiros.FileName = IO.Path.Combine(folder, "session.txt")
        ' Mono's file dialog deadlocks when it is closed while it still reads its folder.
        WithDialog(Of Form)(main.GuardarSessaoToolStripMenuItem, Sub(d) d.AcceptButton.PerformClick(), 40)
        Dim text As String = IO.File.ReadAllText(IO.Path.Combine(folder, "session.txt"))
        IO.Directory.Delete(folder, True)
        ' "=" escape mark "=" delimiter, then the 55 values. The escape mark is a character that no
        ' raw value holds: the subject holds " " and "!".
        Assert.Equal("=" & text(1) & "=", text.Substring(0, 3))
        Assert.DoesNotContain(CStr(text(1)), " !")
        ' text(3) is the delimiter, so splitting from index 4 yields the values. Fields 1 to 5
        ' hold the body, priority, privacy and the two receipt checks as set above.
        Dim fields() As String = text.Substring(4).Split(text(3))
        Assert.Equal(55, fields.Length)
        Assert.Equal({"Hi", "-1", "-1", "True", "False"}, fields.Skip(1).Take(5))
    End Sub

    <Fact>
    Public Sub SenderDialogEditsAProfileAndChecksTheReplyAddress()
        ' The dialog checks against SharedState.Profiles, so the test empties it and later adds a
        ' profile to watch OK change.
        SharedState.Profiles.Clear()
        Using d As New EmailSettingsForm
            d.SmtpServerBox.Text = "smtp.a.org" : d.FromAddressBox.Text = "ann@a.org" : d.ReplyAddressBox.Text = "reply"
            ' A reply address without "@" keeps OK disabled.
            Assert.False(d.OkButton.Enabled)
            SharedState.Profiles(ListHelpers.BuildProfileKey("ann@a.org", "", "smtp.a.org", "")) = New ProfileData("ann@a.org", "", "smtp.a.org", "", "", False, "")
            ' Once a profile with the same address and server exists, an empty reply address still
            ' leaves OK disabled. After EntryIndex is set to 1 and the password changed, OK is
            ' enabled.
            d.ReplyAddressBox.Text = ""
            Assert.False(d.OkButton.Enabled)
            d.EntryIndex = 1
            d.PasswordBox.Text = "new"
            Assert.True(d.OkButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RecipientDialogTakesAKnownAddressWithAnotherName()
        ' An address already saved and added under the same name is refused, while a different
        ' name for it is accepted.
        SharedState.EmailsSalvos("ann@a.org") = New NamePair("ann@a.org", "Ann")
        SharedState.EmailsAdicionados.Add("ann@a.org")
        Using d As New EmailEditDialog
            d.BoxNome.Text = "Ann" : d.BoxEmail.Text = "ann@a.org"
            Assert.False(d.BotOK.Enabled)
            d.BoxNome.Text = "Anna"
            Assert.True(d.BotOK.Enabled)
        End Using
        ' Both collections are cleared here, because this test does not go through NewMainWindow,
        ' which would reset them.
        SharedState.EmailsSalvos.Clear() : SharedState.EmailsAdicionados.Clear()
    End Sub

    <Fact>
    Public Sub SuffixGeneratorTakesTheFirstFreeCombination()
        ' With codes 97 to 99, each single character appears in "abc", so the first free
        ' combination is "aa". In the next case, codes 32 to 38 all appear in the text and 39 is
        ' excluded, so code 40, "(", is taken.
        Assert.Equal("aa", SuffixGenerator.GenerateUniqueSuffix("abc", 97, 99, "", {}))
        ' The serializer's marks: the first free character from 32, never a line break, ",", "'" or "=".
        Assert.Equal("(", SuffixGenerator.GenerateUniqueSuffix(" !""#$%&", 32, 255, "", {10, 13, 44, 39, 61}))
        ' With lowestCode - 1 excluded, only four characters are added.
        Assert.Equal("xaaaa", SuffixGenerator.GenerateUniqueSuffix("xa", 97, 98, "x", {96}))
    End Sub

    <Fact>
    Public Sub LogEntryPadsItsType()
        ' The type number is padded to at least two digits, and longer numbers are kept whole.
        Assert.StartsWith("Emailer,05,", SettingsSerializer.FormatLogEntry(5, "a", "b"))
        Assert.StartsWith("Emailer,123,", SettingsSerializer.FormatLogEntry(123, "a", "b"))
    End Sub

    <Fact>
    Public Sub ComboAndCheckAreSetFromText()
        Using combo As New ComboBox, check As New CheckBox
            combo.Items.AddRange({"a", "b", "c"})
            ' An index within range selects that item and returns True. An index out of range is
            ' refused and leaves the selection as it was, and a non-number returns True and clears
            ' the selection.
            Assert.True(SettingsSerializer.SetComboFromText(combo, "1"))
            Assert.Equal(1, combo.SelectedIndex)
            Assert.False(SettingsSerializer.SetComboFromText(combo, "3"))
            Assert.Equal(1, combo.SelectedIndex)
            Assert.True(SettingsSerializer.SetComboFromText(combo, "none"))
            Assert.Equal(-1, combo.SelectedIndex)
            ' The two accepted forms are hidden strings, empty here: only an empty text passes,
            ' and it clears the box; "True" is refused.
            check.Checked = True
            Assert.False(SettingsSerializer.SetCheckFromText(check, "True"))
            Assert.True(check.Checked)
            Assert.True(SettingsSerializer.SetCheckFromText(check, ""))
            Assert.False(check.Checked)
        End Using
    End Sub

End Class
