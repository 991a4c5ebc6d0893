<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateCheckForm
  Inherits System.Windows.Forms.Form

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

  Private components As System.ComponentModel.IContainer

  'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
  'Pode ser modificado usando o Windows Form Designer.  
  'Não o modifique usando o editor de códigos.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateCheckForm))
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.BotCancelar = New System.Windows.Forms.Button()
    Me.LabProcurarActualizacoes = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(17, 47)
    Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(0)
    Me.ProgressBar1.MarqueeAnimationSpeed = 25
    Me.ProgressBar1.Name = StringLookup.GetString(1323644899)
    Me.ProgressBar1.Size = New System.Drawing.Size(360, 30)
    Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
    Me.ProgressBar1.TabIndex = 0
    '
    'BotCancelar
    '
    Me.BotCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BotCancelar.Location = New System.Drawing.Point(235, 11)
    Me.BotCancelar.Name = StringLookup.GetString(1323643963)
    Me.BotCancelar.Size = New System.Drawing.Size(143, 25)
    Me.BotCancelar.TabIndex = 1
    Me.BotCancelar.Text = StringLookup.GetString(1323644918)
    Me.BotCancelar.UseVisualStyleBackColor = True
    '
    'LabProcurarActualizacoes
    '
    Me.LabProcurarActualizacoes.AutoSize = True
    Me.LabProcurarActualizacoes.Location = New System.Drawing.Point(14, 20)
    Me.LabProcurarActualizacoes.Name = StringLookup.GetString(1323642881)
    Me.LabProcurarActualizacoes.Size = New System.Drawing.Size(183, 13)
    Me.LabProcurarActualizacoes.TabIndex = 2
    Me.LabProcurarActualizacoes.Text = StringLookup.GetString(1323642912)
    '
    'UpdateCheckForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.BotCancelar
    Me.ClientSize = New System.Drawing.Size(394, 94)
    Me.Controls.Add(Me.LabProcurarActualizacoes)
    Me.Controls.Add(Me.BotCancelar)
    Me.Controls.Add(Me.ProgressBar1)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject(StringLookup.GetString(1323642969)), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = StringLookup.GetString(1323642990)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = StringLookup.GetString(1323642998)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
  Friend WithEvents BotCancelar As System.Windows.Forms.Button
  Friend WithEvents LabProcurarActualizacoes As System.Windows.Forms.Label
End Class
