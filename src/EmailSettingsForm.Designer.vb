<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailSettingsForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonsPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.AbortButton = New System.Windows.Forms.Button()
        Me.InputPanel = New System.Windows.Forms.Panel()
        Me.SslCheckBox = New System.Windows.Forms.CheckBox()
        Me.ReplyLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.SmtpUserLabel = New System.Windows.Forms.Label()
        Me.FromAddressLabel = New System.Windows.Forms.Label()
        Me.FromNameLabel = New System.Windows.Forms.Label()
        Me.SmtpServerLabel = New System.Windows.Forms.Label()
        Me.PasswordBox = New System.Windows.Forms.TextBox()
        Me.FromAddressBox = New System.Windows.Forms.TextBox()
        Me.ReplyAddressBox = New System.Windows.Forms.TextBox()
        Me.FromNameBox = New System.Windows.Forms.TextBox()
        Me.SmtpUserBox = New System.Windows.Forms.TextBox()
        Me.SmtpServerBox = New System.Windows.Forms.TextBox()
        Me.ShowPasswordCheck = New System.Windows.Forms.CheckBox()
        Me.ButtonsPanel.SuspendLayout()
        Me.InputPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonsPanel.ColumnCount = 2
        Me.ButtonsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonsPanel.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonsPanel.Controls.Add(Me.AbortButton, 1, 0)
        Me.ButtonsPanel.Location = New System.Drawing.Point(242, 156)
        Me.ButtonsPanel.Name = "TableLayoutPanel1"
        Me.ButtonsPanel.RowCount = 1
        Me.ButtonsPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonsPanel.Size = New System.Drawing.Size(190, 29)
        Me.ButtonsPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(7, 3)
        Me.OkButton.Name = "BotOK"
        Me.OkButton.Size = New System.Drawing.Size(80, 23)
        Me.OkButton.TabIndex = 6
        Me.OkButton.Text = "OK"
        '
        'AbortButton
        '
        Me.AbortButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AbortButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AbortButton.Location = New System.Drawing.Point(102, 3)
        Me.AbortButton.Name = "BotCanc"
        Me.AbortButton.Size = New System.Drawing.Size(80, 23)
        Me.AbortButton.TabIndex = 7
        Me.AbortButton.Text = "Cancelar"
        '
        'InputPanel
        '
        Me.InputPanel.Controls.Add(Me.SslCheckBox)
        Me.InputPanel.Controls.Add(Me.ReplyLabel)
        Me.InputPanel.Controls.Add(Me.PasswordLabel)
        Me.InputPanel.Controls.Add(Me.SmtpUserLabel)
        Me.InputPanel.Controls.Add(Me.FromAddressLabel)
        Me.InputPanel.Controls.Add(Me.FromNameLabel)
        Me.InputPanel.Controls.Add(Me.SmtpServerLabel)
        Me.InputPanel.Controls.Add(Me.PasswordBox)
        Me.InputPanel.Controls.Add(Me.FromAddressBox)
        Me.InputPanel.Controls.Add(Me.ReplyAddressBox)
        Me.InputPanel.Controls.Add(Me.FromNameBox)
        Me.InputPanel.Controls.Add(Me.SmtpUserBox)
        Me.InputPanel.Controls.Add(Me.SmtpServerBox)
        Me.InputPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.InputPanel.Location = New System.Drawing.Point(0, 0)
        Me.InputPanel.Name = "InPanel"
        Me.InputPanel.Size = New System.Drawing.Size(438, 155)
        Me.InputPanel.TabIndex = 42
        '
        'SslCheckBox
        '
        Me.SslCheckBox.AutoSize = True
        Me.SslCheckBox.Location = New System.Drawing.Point(164, 104)
        Me.SslCheckBox.Name = "CheckSSL"
        Me.SslCheckBox.Size = New System.Drawing.Size(46, 17)
        Me.SslCheckBox.TabIndex = 41
        Me.SslCheckBox.Text = "SSL"
        Me.SslCheckBox.UseVisualStyleBackColor = True
        '
        'ReplyLabel
        '
        Me.ReplyLabel.AutoSize = True
        Me.ReplyLabel.Location = New System.Drawing.Point(225, 106)
        Me.ReplyLabel.Name = "LabEndResposta"
        Me.ReplyLabel.Size = New System.Drawing.Size(121, 13)
        Me.ReplyLabel.TabIndex = 38
        Me.ReplyLabel.Tag = ""
        Me.ReplyLabel.Text = "E-mail de resposta: (s/n)"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(10, 106)
        Me.PasswordLabel.Name = "LabPalPasse"
        Me.PasswordLabel.Size = New System.Drawing.Size(53, 13)
        Me.PasswordLabel.TabIndex = 38
        Me.PasswordLabel.Tag = ""
        Me.PasswordLabel.Text = "Password"
        '
        'SmtpUserLabel
        '
        Me.SmtpUserLabel.AutoSize = True
        Me.SmtpUserLabel.Location = New System.Drawing.Point(10, 58)
        Me.SmtpUserLabel.Name = "LabSMTPUtilizador"
        Me.SmtpUserLabel.Size = New System.Drawing.Size(106, 13)
        Me.SmtpUserLabel.TabIndex = 38
        Me.SmtpUserLabel.Tag = ""
        Me.SmtpUserLabel.Text = "Utilizador de entrada:"
        '
        'FromAddressLabel
        '
        Me.FromAddressLabel.AutoSize = True
        Me.FromAddressLabel.Location = New System.Drawing.Point(225, 58)
        Me.FromAddressLabel.Name = "LabEndereçoDe"
        Me.FromAddressLabel.Size = New System.Drawing.Size(71, 13)
        Me.FromAddressLabel.TabIndex = 38
        Me.FromAddressLabel.Tag = ""
        Me.FromAddressLabel.Text = "E-mail de:(s)"
        '
        'FromNameLabel
        '
        Me.FromNameLabel.AutoSize = True
        Me.FromNameLabel.Location = New System.Drawing.Point(225, 10)
        Me.FromNameLabel.Name = "LabNomeDe"
        Me.FromNameLabel.Size = New System.Drawing.Size(61, 13)
        Me.FromNameLabel.TabIndex = 38
        Me.FromNameLabel.Tag = ""
        Me.FromNameLabel.Text = "Nome de:(s)"
        '
        'SmtpServerLabel
        '
        Me.SmtpServerLabel.AutoSize = True
        Me.SmtpServerLabel.Location = New System.Drawing.Point(10, 10)
        Me.SmtpServerLabel.Name = "LabServSMTP"
        Me.SmtpServerLabel.Size = New System.Drawing.Size(71, 13)
        Me.SmtpServerLabel.TabIndex = 38
        Me.SmtpServerLabel.Tag = ""
        Me.SmtpServerLabel.Text = "Servidor SMTP"
        '
        'PasswordBox
        '
        Me.PasswordBox.Location = New System.Drawing.Point(10, 124)
        Me.PasswordBox.Margin = New System.Windows.Forms.Padding(0)
        Me.PasswordBox.MaxLength = 150
        Me.PasswordBox.Name = "BoxPalPasse"
        Me.PasswordBox.Size = New System.Drawing.Size(200, 20)
        Me.PasswordBox.TabIndex = 4
        '
        'FromAddressBox
        '
        Me.FromAddressBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.FromAddressBox.Location = New System.Drawing.Point(225, 76)
        Me.FromAddressBox.Margin = New System.Windows.Forms.Padding(0)
        Me.FromAddressBox.MaxLength = 150
        Me.FromAddressBox.Name = "BoxEndereçoDe"
        Me.FromAddressBox.Size = New System.Drawing.Size(200, 20)
        Me.FromAddressBox.TabIndex = 3
        '
        'ReplyAddressBox
        '
        Me.ReplyAddressBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.ReplyAddressBox.Location = New System.Drawing.Point(225, 124)
        Me.ReplyAddressBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ReplyAddressBox.MaxLength = 150
        Me.ReplyAddressBox.Name = "BoxEndResposta"
        Me.ReplyAddressBox.Size = New System.Drawing.Size(200, 20)
        Me.ReplyAddressBox.TabIndex = 5
        '
        'FromNameBox
        '
        Me.FromNameBox.Location = New System.Drawing.Point(225, 28)
        Me.FromNameBox.Margin = New System.Windows.Forms.Padding(0)
        Me.FromNameBox.MaxLength = 150
        Me.FromNameBox.Name = "BoxNomeDe"
        Me.FromNameBox.Size = New System.Drawing.Size(200, 20)
        Me.FromNameBox.TabIndex = 1
        '
        'SmtpUserBox
        '
        Me.SmtpUserBox.Location = New System.Drawing.Point(10, 76)
        Me.SmtpUserBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SmtpUserBox.MaxLength = 150
        Me.SmtpUserBox.Name = "BoxSMTPUtilizador"
        Me.SmtpUserBox.Size = New System.Drawing.Size(200, 20)
        Me.SmtpUserBox.TabIndex = 2
        '
        'SmtpServerBox
        '
        Me.SmtpServerBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.SmtpServerBox.Location = New System.Drawing.Point(10, 28)
        Me.SmtpServerBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SmtpServerBox.MaxLength = 150
        Me.SmtpServerBox.Name = "BoxServSMTP"
        Me.SmtpServerBox.Size = New System.Drawing.Size(200, 20)
        Me.SmtpServerBox.TabIndex = 0
        '
        'ShowPasswordCheck
        '
        Me.ShowPasswordCheck.AutoSize = True
        Me.ShowPasswordCheck.Checked = True
        Me.ShowPasswordCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowPasswordCheck.Enabled = False
        Me.ShowPasswordCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowPasswordCheck.Location = New System.Drawing.Point(9, 147)
        Me.ShowPasswordCheck.Name = "CheckPasswordVisivel"
        Me.ShowPasswordCheck.Size = New System.Drawing.Size(93, 20)
        Me.ShowPasswordCheck.TabIndex = 41
        Me.ShowPasswordCheck.Text = "Ver Password"
        Me.ShowPasswordCheck.UseVisualStyleBackColor = True
        '
        'EmailSettingsForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.AbortButton
        Me.ClientSize = New System.Drawing.Size(438, 194)
        Me.Controls.Add(Me.ShowPasswordCheck)
        Me.Controls.Add(Me.InputPanel)
        Me.Controls.Add(Me.ButtonsPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Delegado_de_conta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configurações de e-mail - EmailerPlus"
        Me.ButtonsPanel.ResumeLayout(False)
        Me.InputPanel.ResumeLayout(False)
        Me.InputPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonsPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents AbortButton As System.Windows.Forms.Button
    Friend WithEvents InputPanel As System.Windows.Forms.Panel
    Friend WithEvents SslCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReplyLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents SmtpUserLabel As System.Windows.Forms.Label
    Friend WithEvents FromAddressLabel As System.Windows.Forms.Label
    Friend WithEvents FromNameLabel As System.Windows.Forms.Label
    Friend WithEvents SmtpServerLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents FromAddressBox As System.Windows.Forms.TextBox
    Friend WithEvents ReplyAddressBox As System.Windows.Forms.TextBox
    Friend WithEvents FromNameBox As System.Windows.Forms.TextBox
    Friend WithEvents SmtpUserBox As System.Windows.Forms.TextBox
    Friend WithEvents SmtpServerBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowPasswordCheck As System.Windows.Forms.CheckBox
End Class
