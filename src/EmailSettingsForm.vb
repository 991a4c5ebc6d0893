' Runs a dialog for editing one email sending profile: SMTP server, user and password, sender
' address and name, reply address and an SSL flag. Every edit to a box or to the SSL check re-runs
' one validation handler, which turns OK on or off. That handler builds a profile key and checks
' it against the shared used-key set and profile dictionary. EntryIndex decides whether an
' existing key always blocks OK or is compared against the stored profile.
Imports System.Text.RegularExpressions

Friend Class EmailSettingsForm
    Inherits Form
    ''' <summary>
    ''' Zero makes any existing or used key disable OK; any other value lets OK depend on
    ''' differences from the stored profile with that key.
    ''' </summary>
    Friend Property EntryIndex As Integer
    'OkButton
    Private Sub OkButton_Click(sender As Object, e As System.EventArgs) Handles OkButton.Click
        SmtpServerBox.Focus()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    'AbortButton
    Private Sub AbortButton_Click(sender As Object, e As System.EventArgs) Handles AbortButton.Click
        SmtpServerBox.Focus()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    'Carregamento
    Private Sub EmailSettingsForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Clearing each selection keeps prefilled text from showing as highlighted when the form
        ' opens.
        FromAddressBox.SelectionStart = 0
        FromAddressBox.SelectionLength = 0
        ReplyAddressBox.SelectionStart = 0
        ReplyAddressBox.SelectionLength = 0
        FromNameBox.SelectionStart = 0
        FromNameBox.SelectionLength = 0
        PasswordBox.SelectionStart = 0
        PasswordBox.SelectionLength = 0
        SmtpServerBox.SelectionStart = 0
        SmtpServerBox.SelectionLength = 0
        SmtpUserBox.SelectionStart = 0
        SmtpUserBox.SelectionLength = 0
        SmtpServerBox.Focus()
    End Sub
    'Caixas
    Private Sub BoxesText_Fired(sender As Object, e As System.EventArgs) _
        Handles SslCheckBox.CheckedChanged, PasswordBox.TextChanged, _
            FromAddressBox.TextChanged, ReplyAddressBox.TextChanged, FromNameBox.TextChanged, _
                SmtpUserBox.TextChanged, SmtpServerBox.TextChanged
        Dim Codigo As String
        ' Any failing statement, such as a dictionary lookup below, is skipped and execution
        ' continues with the next statement instead of raising an error.
        On Error Resume Next
        ' The sender address and server are required and the sender must match the email pattern;
        ' a blank reply address is allowed at the next step.
        If Not FromAddressBox.Text = String.Empty AndAlso _
            Not SmtpServerBox.Text = String.Empty AndAlso _
                EmailValidator.IsMatch(FromAddressBox.Text, EmailValidator.EmailPattern, RegexOptions.IgnoreCase) Then
            If ReplyAddressBox.Text = String.Empty OrElse EmailValidator.IsMatch(ReplyAddressBox.Text, _
                                                                         EmailValidator.EmailPattern, _
                                                                         RegexOptions.IgnoreCase) Then
                ' User, password and SSL are not part of the key, so changing only those leaves
                ' the key unchanged.
                Codigo = ListHelpers.BuildProfileKey(FromAddressBox.Text, FromNameBox.Text, SmtpServerBox.Text, ReplyAddressBox.Text)
                If Not SharedState.UsedKeys.Contains(Codigo) And Not SharedState.Profiles.ContainsKey(Codigo) Then
                    OkButton.Enabled = True
                    Return
                Else
                    ' For example, with the same address, name, server and reply but a new
                    ' password, the key already exists, a field differs, and OK is enabled.
                    If Not EntryIndex = 0 Then
                        Dim profile As ProfileData = SharedState.Profiles.Item(Codigo)
                        With profile
                            If Not (FromAddressBox.Text = .FromAddress And ReplyAddressBox.Text = .ReplyAddress _
                            And FromNameBox.Text = .FromName And PasswordBox.Text = .Password _
                            And SmtpServerBox.Text = .SmtpServer And SmtpUserBox.Text = .SmtpUser _
                            And SslCheckBox.Checked = .UseSsl) Then
                                OkButton.Enabled = True
                            Else
                                OkButton.Enabled = False
                            End If
                        End With
                        Return
                    Else
                        OkButton.Enabled = False
                        Return
                    End If
                End If
            End If
        End If
        ' Reached when a required field is blank or an address fails the pattern.
        OkButton.Enabled = False
    End Sub
    'ShowPasswordCheck
    Private Sub CheckPass_Fired(sender As Object, e As System.EventArgs) Handles ShowPasswordCheck.CheckedChanged
        On Error Resume Next
        If Not ShowPasswordCheck.Checked Then
            PasswordBox.UseSystemPasswordChar = True
        Else
            PasswordBox.UseSystemPasswordChar = False
        End If
    End Sub
End Class
