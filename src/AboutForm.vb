' Fills the About dialog with the application's assembly metadata when the form loads, and builds
' a long description text with a StringBuilder. Clicking OK closes the form, while clicking the
' logo or the product name label opens a web address through the system shell. Every handler
' starts with On Error Resume Next, so a failing statement is skipped and the following statements
' still run.
Imports System.Text
Imports System.IO

Partial NotInheritable Class AboutForm

#Region "Methods"
    Private Sub AboutBox_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' If a metadata value is Nothing, only the statement that fails is skipped; for example, a
        ' missing Version leaves LabelVersion with its designer text.
        On Error Resume Next

        ' Set the title of the form.
        Dim applicationTitle As String

        ' An empty Title attribute falls back to the assembly name, with any extension stripped,
        ' so a name such as "App.exe" is shown as "App".
        If My.Application.Info.Title <> String.Empty Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        ' Appending an empty string turns a Nothing CompanyName into an empty string, so the label
        ' is never set to Nothing.
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName & ""
        ' Each AppendLine adds Environment.NewLine, so a pair of them leaves one blank line
        ' between paragraphs; the empty Append calls add no text.
        Dim sb As New StringBuilder()
        With sb
            .Append("Version ")
            .Append(My.Application.Info.Version.ToString)
            .Append("")
            .AppendLine()
            .AppendLine()
            .Append("This program, ")
            .AppendLine()
            .AppendLine()
            .Append("Northwind - Emailer ")
            .AppendLine()
            .AppendLine()
            .Append("Copyright ")
            .Append(Year(Now))
            .Append(" Northwind Labs")
            .AppendLine()
            .AppendLine()
            .AppendLine()
            .Append("Disclaimer: ")
            .AppendLine()
            .AppendLine()
            .Append("Although this program has been tested to the best of our ability, Northwind Labs assumes no responsibility for it's safety and security.")
            .AppendLine()
            .AppendLine()
            .Append("This program is not a demo of other professional products. It is 100% less restricted software. We give permission to use for non-commercial uses but reserve full rights and ownership.")
            .AppendLine()
            .AppendLine()
            .Append("For Commercial uses, please contact us at: Northwind Labs")
            .AppendLine()
            .AppendLine()
            .Append("Usage: ")
            .AppendLine()
            .AppendLine()
            .Append("*Emailer, with the integration of Parse Table, is an easy and useful program to send large batches of emails with attachments and a lot of other things.")
            .AppendLine()
            .AppendLine()
            .Append("*Emailer allows you to use common Email Services, such as Hotmail, GMail, and Yahoo!")
            .AppendLine()
            .AppendLine()
            .Append("*Parse Table a very powerful and very useful service, designed by @SampleAuthor, tutorial videos are in the Help section")
            .AppendLine()
            .AppendLine()
            .Append("")
            .AppendLine()
            .AppendLine()
            .Append("")
            .AppendLine()
            .AppendLine()
            .Append("")
            .AppendLine()
            .AppendLine()
            .Append("")
            .AppendLine()
            .AppendLine()
            .Append("")
            .AppendLine()
            .AppendLine()
            .Append("")
            .AppendLine()
            .Append("")
            .AppendLine()
            .Append("")

            ' This assignment sits inside the With block, so .ToString() is called on the builder
            ' itself.
            Me.TextBoxDescription.Text = .ToString()
        End With
        ' The designer sets the same value: changing it once the window exists makes Mono recreate
        ' the window and leaves the old one behind, which crashed the program after the box closed.
        ShowInTaskbar = True
    End Sub

    Private Sub OKButton_Click(sender As System.Object, e As System.EventArgs) Handles OKButton.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub LogoPictureBox_Click(sender As System.Object, e As System.EventArgs) Handles LogoPictureBox.Click
        On Error Resume Next
        ' Starting a web address relies on the shell's default handler; if no handler is
        ' registered, the error is discarded and nothing opens.
        Process.Start("http://www.emailer-home.example/")
    End Sub

    Private Sub LabelProductName_Click(sender As System.Object, e As System.EventArgs) Handles LabelProductName.Click

        ' This handler and the logo's handler both open the same address.
        On Error Resume Next
        Process.Start("http://www.emailer-home.example/")
    End Sub

#End Region

End Class
