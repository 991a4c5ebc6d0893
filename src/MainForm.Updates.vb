Partial Friend NotInheritable Class MainForm

    ''' <summary>
    ''' The update options live in the main window itself: its automatic-check menu items under
    ''' CheckUpdatesToolStripMenuItemMenu.
    ''' </summary>
    Friend Function GetOptionsForm() As MainForm
        Return Me
    End Function

    ''' <summary>
    ''' The automatic-check item whose Checked tells whether automatic checks are on: the monthly
    ''' item when it is checked, else the weekly one.
    ''' </summary>
    Friend Function GetUpdateCheckBox() As ToolStripMenuItem
        If AutomaticCheckMonthlyToolStripMenuItem.Checked Then Return AutomaticCheckMonthlyToolStripMenuItem
        Return AutomaticCheckWeeklyToolStripMenuItem
    End Function

    ''' <summary>
    ''' The check-for-updates menu item and tool bar button run the check, reporting every result,
    ''' as a check the user asked for must.
    ''' </summary>
    Private Sub CheckForUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click, BFBotCheckUpdates.Click
        Using check As New UpdateCheckForm
            check.SetReportEveryResult(True)
            check.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>The visit-the-homepage menu item and tool bar button open the homepage.</summary>
    Private Sub VisitHomepage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VisitHomepageToolStripMenuItem.Click, BFBotHomepage.Click
        ListHelpers.OpenLink()
    End Sub

End Class
