Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubstitutionDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubstitutionDialog))
        Me.ButtonTableLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelActionButton = New System.Windows.Forms.Button()
        Me.VariableNameBox = New System.Windows.Forms.TextBox()
        Me.VariableNameLabel = New System.Windows.Forms.Label()
        Me.SubstitutionTypeLabel = New System.Windows.Forms.Label()
        Me.ValuesToReplaceLabel = New System.Windows.Forms.Label()
        Me.WithRepetitionsRadio = New System.Windows.Forms.RadioButton()
        Me.WithoutRepetitionsRadio = New System.Windows.Forms.RadioButton()
        Me.ValuesToReplaceBox = New System.Windows.Forms.TextBox()
        Me.ValuesWarningLabel = New System.Windows.Forms.Label()
        Me.UsageExampleLabel = New System.Windows.Forms.Label()
        Me.AboutVariableLabel = New System.Windows.Forms.Label()
        Me.RepetitionOptionsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.F5HintLabel = New System.Windows.Forms.Label()
        Me.ButtonTableLayout.SuspendLayout()
        Me.RepetitionOptionsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonTableLayout
        '
        Me.ButtonTableLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonTableLayout.ColumnCount = 2
        Me.ButtonTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonTableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonTableLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonTableLayout.Controls.Add(Me.CancelActionButton, 1, 0)
        Me.ButtonTableLayout.Location = New System.Drawing.Point(256, 274)
        Me.ButtonTableLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonTableLayout.Name = "VarsSubTableLayoutPanel"
        Me.ButtonTableLayout.RowCount = 1
        Me.ButtonTableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonTableLayout.Size = New System.Drawing.Size(190, 29)
        Me.ButtonTableLayout.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(7, 3)
        Me.OkButton.Margin = New System.Windows.Forms.Padding(0)
        Me.OkButton.Name = "BotOK"
        Me.OkButton.Size = New System.Drawing.Size(80, 23)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Text = "OK"
        '
        'CancelActionButton
        '
        Me.CancelActionButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelActionButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelActionButton.Location = New System.Drawing.Point(102, 3)
        Me.CancelActionButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CancelActionButton.Name = "BotCancelar"
        Me.CancelActionButton.Size = New System.Drawing.Size(80, 23)
        Me.CancelActionButton.TabIndex = 5
        Me.CancelActionButton.Text = "Cancelar"
        '
        'VariableNameBox
        '
        Me.VariableNameBox.Location = New System.Drawing.Point(10, 68)
        Me.VariableNameBox.Margin = New System.Windows.Forms.Padding(0)
        Me.VariableNameBox.MaxLength = 100
        Me.VariableNameBox.Name = "BoxVariavel"
        Me.VariableNameBox.Size = New System.Drawing.Size(180, 20)
        Me.VariableNameBox.TabIndex = 0
        Me.VariableNameBox.Text = "ex. de variável"
        '
        'VariableNameLabel
        '
        Me.VariableNameLabel.AutoSize = True
        Me.VariableNameLabel.Location = New System.Drawing.Point(10, 50)
        Me.VariableNameLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.VariableNameLabel.Name = "LabVariavel"
        Me.VariableNameLabel.Size = New System.Drawing.Size(45, 13)
        Me.VariableNameLabel.TabIndex = 48
        Me.VariableNameLabel.Text = "Variável:"
        '
        'SubstitutionTypeLabel
        '
        Me.SubstitutionTypeLabel.AutoSize = True
        Me.SubstitutionTypeLabel.Location = New System.Drawing.Point(210, 50)
        Me.SubstitutionTypeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.SubstitutionTypeLabel.Name = "LabTipoSubstituicao"
        Me.SubstitutionTypeLabel.Size = New System.Drawing.Size(102, 13)
        Me.SubstitutionTypeLabel.TabIndex = 48
        Me.SubstitutionTypeLabel.Text = "Tipo de substituição:"
        '
        'ValuesToReplaceLabel
        '
        Me.ValuesToReplaceLabel.AutoSize = True
        Me.ValuesToReplaceLabel.Location = New System.Drawing.Point(10, 98)
        Me.ValuesToReplaceLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.ValuesToReplaceLabel.Name = "LabValoresQueSubst"
        Me.ValuesToReplaceLabel.Size = New System.Drawing.Size(194, 13)
        Me.ValuesToReplaceLabel.TabIndex = 48
        Me.ValuesToReplaceLabel.Text = "Valores que serão substituídos (1 por linha):"
        '
        'WithRepetitionsRadio
        '
        Me.WithRepetitionsRadio.AutoSize = True
        Me.WithRepetitionsRadio.Checked = True
        Me.WithRepetitionsRadio.Location = New System.Drawing.Point(2, 1)
        Me.WithRepetitionsRadio.Margin = New System.Windows.Forms.Padding(2, 1, 0, 0)
        Me.WithRepetitionsRadio.Name = "RadioTipoSubstComRepeticoes"
        Me.WithRepetitionsRadio.Size = New System.Drawing.Size(103, 17)
        Me.WithRepetitionsRadio.TabIndex = 1
        Me.WithRepetitionsRadio.TabStop = True
        Me.WithRepetitionsRadio.Text = "Com repetições"
        Me.WithRepetitionsRadio.UseVisualStyleBackColor = True
        '
        'WithoutRepetitionsRadio
        '
        Me.WithoutRepetitionsRadio.AutoSize = True
        Me.WithoutRepetitionsRadio.Location = New System.Drawing.Point(115, 1)
        Me.WithoutRepetitionsRadio.Margin = New System.Windows.Forms.Padding(10, 1, 0, 0)
        Me.WithoutRepetitionsRadio.Name = "RadioTipoSubstSemRepeticoes"
        Me.WithoutRepetitionsRadio.Size = New System.Drawing.Size(103, 17)
        Me.WithoutRepetitionsRadio.TabIndex = 2
        Me.WithoutRepetitionsRadio.Text = "Sem repetições"
        Me.WithoutRepetitionsRadio.UseVisualStyleBackColor = True
        '
        'ValuesToReplaceBox
        '
        Me.ValuesToReplaceBox.AcceptsReturn = True
        Me.ValuesToReplaceBox.Location = New System.Drawing.Point(10, 116)
        Me.ValuesToReplaceBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ValuesToReplaceBox.MaxLength = 10000000
        Me.ValuesToReplaceBox.Multiline = True
        Me.ValuesToReplaceBox.Name = "BoxValoresQueSubst"
        Me.ValuesToReplaceBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ValuesToReplaceBox.Size = New System.Drawing.Size(430, 109)
        Me.ValuesToReplaceBox.TabIndex = 3
        Me.ValuesToReplaceBox.Text = "ex. de variável"
        '
        'ValuesWarningLabel
        '
        Me.ValuesWarningLabel.AutoSize = True
        Me.ValuesWarningLabel.Location = New System.Drawing.Point(10, 235)
        Me.ValuesWarningLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.ValuesWarningLabel.Name = "LabValoresSubstAtencao"
        Me.ValuesWarningLabel.Size = New System.Drawing.Size(143, 13)
        Me.ValuesWarningLabel.TabIndex = 48
        Me.ValuesWarningLabel.Text = "Atenção: Use no máximo 60"
        '
        'UsageExampleLabel
        '
        Me.UsageExampleLabel.AutoSize = True
        Me.UsageExampleLabel.Location = New System.Drawing.Point(10, 253)
        Me.UsageExampleLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.UsageExampleLabel.Name = "LabExemploDeUso"
        Me.UsageExampleLabel.Size = New System.Drawing.Size(296, 13)
        Me.UsageExampleLabel.TabIndex = 48
        Me.UsageExampleLabel.Text = "Exemplo de uso: A variável @Homem é substituída por 'age'."
        '
        'AboutVariableLabel
        '
        Me.AboutVariableLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AboutVariableLabel.Location = New System.Drawing.Point(0, 0)
        Me.AboutVariableLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AboutVariableLabel.Name = "LabSobreVarSubst"
        Me.AboutVariableLabel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 0)
        Me.AboutVariableLabel.Size = New System.Drawing.Size(451, 38)
        Me.AboutVariableLabel.TabIndex = 48
        Me.AboutVariableLabel.Text = resources.GetString("LabSobreVarSubst.Text")
        '
        'RepetitionOptionsPanel
        '
        Me.RepetitionOptionsPanel.Controls.Add(Me.WithRepetitionsRadio)
        Me.RepetitionOptionsPanel.Controls.Add(Me.WithoutRepetitionsRadio)
        Me.RepetitionOptionsPanel.Location = New System.Drawing.Point(210, 68)
        Me.RepetitionOptionsPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.RepetitionOptionsPanel.Name = "VarsSubFlowLayoutPanel"
        Me.RepetitionOptionsPanel.Size = New System.Drawing.Size(230, 31)
        Me.RepetitionOptionsPanel.TabIndex = 51
        '
        'F5HintLabel
        '
        Me.F5HintLabel.AutoSize = True
        Me.F5HintLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F5HintLabel.Location = New System.Drawing.Point(395, 235)
        Me.F5HintLabel.Name = "LabF5Pipe"
        Me.F5HintLabel.Size = New System.Drawing.Size(43, 13)
        Me.F5HintLabel.TabIndex = 52
        Me.F5HintLabel.Text = "F5: ""|"""
        '
        'SubstitutionDialog
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelActionButton
        Me.ClientSize = New System.Drawing.Size(451, 310)
        Me.Controls.Add(Me.F5HintLabel)
        Me.Controls.Add(Me.RepetitionOptionsPanel)
        Me.Controls.Add(Me.UsageExampleLabel)
        Me.Controls.Add(Me.ValuesWarningLabel)
        Me.Controls.Add(Me.ValuesToReplaceLabel)
        Me.Controls.Add(Me.AboutVariableLabel)
        Me.Controls.Add(Me.SubstitutionTypeLabel)
        Me.Controls.Add(Me.VariableNameLabel)
        Me.Controls.Add(Me.ValuesToReplaceBox)
        Me.Controls.Add(Me.VariableNameBox)
        Me.Controls.Add(Me.ButtonTableLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SubstitutionDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adicionar valores à base de dados"
        Me.ButtonTableLayout.ResumeLayout(False)
        Me.RepetitionOptionsPanel.ResumeLayout(False)
        Me.RepetitionOptionsPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonTableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelActionButton As System.Windows.Forms.Button
    Friend WithEvents VariableNameBox As System.Windows.Forms.TextBox
    Friend WithEvents VariableNameLabel As System.Windows.Forms.Label
    Friend WithEvents SubstitutionTypeLabel As System.Windows.Forms.Label
    Friend WithEvents ValuesToReplaceLabel As System.Windows.Forms.Label
    Friend WithEvents WithRepetitionsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents WithoutRepetitionsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ValuesToReplaceBox As System.Windows.Forms.TextBox
    Friend WithEvents ValuesWarningLabel As System.Windows.Forms.Label
    Friend WithEvents UsageExampleLabel As System.Windows.Forms.Label
    Friend WithEvents AboutVariableLabel As System.Windows.Forms.Label
    Friend WithEvents RepetitionOptionsPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents F5HintLabel As Label
End Class
