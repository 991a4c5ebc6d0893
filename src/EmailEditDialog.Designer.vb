<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailEditDialog
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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
      Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
      Me.BotOK = New System.Windows.Forms.Button()
      Me.BotCancelar = New System.Windows.Forms.Button()
      Me.BoxEmail = New System.Windows.Forms.TextBox()
      Me.LabEmail = New System.Windows.Forms.Label()
      Me.BoxNome = New System.Windows.Forms.TextBox()
      Me.LabNome = New System.Windows.Forms.Label()
      Me.TableLayoutPanel1.SuspendLayout()
      Me.SuspendLayout()
      '
      'TableLayoutPanel1
      '
      Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.TableLayoutPanel1.ColumnCount = 1
      Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
      Me.TableLayoutPanel1.Controls.Add(Me.BotOK, 0, 0)
      Me.TableLayoutPanel1.Controls.Add(Me.BotCancelar, 0, 1)
      Me.TableLayoutPanel1.Location = New System.Drawing.Point(245, 28)
      Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
      Me.TableLayoutPanel1.RowCount = 2
      Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
      Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
      Me.TableLayoutPanel1.Size = New System.Drawing.Size(100, 63)
      Me.TableLayoutPanel1.TabIndex = 0
      '
      'BotOK
      '
      Me.BotOK.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.BotOK.Enabled = False
      Me.BotOK.Location = New System.Drawing.Point(10, 3)
      Me.BotOK.Name = "BotOK"
      Me.BotOK.Size = New System.Drawing.Size(80, 23)
      Me.BotOK.TabIndex = 2
      Me.BotOK.Text = "OK"
      '
      'BotCancelar
      '
      Me.BotCancelar.Anchor = System.Windows.Forms.AnchorStyles.None
      Me.BotCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.BotCancelar.Location = New System.Drawing.Point(10, 35)
      Me.BotCancelar.Name = "BotCancelar"
      Me.BotCancelar.Size = New System.Drawing.Size(80, 23)
      Me.BotCancelar.TabIndex = 3
      Me.BotCancelar.Text = "Cancelar"
      '
      'BoxEmail
      '
      Me.BoxEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
      Me.BoxEmail.Location = New System.Drawing.Point(10, 71)
      Me.BoxEmail.Margin = New System.Windows.Forms.Padding(0)
      Me.BoxEmail.MaxLength = 150
      Me.BoxEmail.Name = "BoxEmail"
      Me.BoxEmail.Size = New System.Drawing.Size(230, 20)
      Me.BoxEmail.TabIndex = 1
      '
      'LabEmail
      '
      Me.LabEmail.AutoSize = True
      Me.LabEmail.Location = New System.Drawing.Point(10, 53)
      Me.LabEmail.Margin = New System.Windows.Forms.Padding(0)
      Me.LabEmail.Name = "LabEmail"
      Me.LabEmail.Size = New System.Drawing.Size(96, 13)
      Me.LabEmail.TabIndex = 2
      Me.LabEmail.Text = "Endereço de email"
      '
      'BoxNome
      '
      Me.BoxNome.Location = New System.Drawing.Point(10, 28)
      Me.BoxNome.Margin = New System.Windows.Forms.Padding(0)
      Me.BoxNome.MaxLength = 150
      Me.BoxNome.Name = "BoxNome"
      Me.BoxNome.Size = New System.Drawing.Size(230, 20)
      Me.BoxNome.TabIndex = 0
      '
      'LabNome
      '
      Me.LabNome.AutoSize = True
      Me.LabNome.Location = New System.Drawing.Point(10, 10)
      Me.LabNome.Margin = New System.Windows.Forms.Padding(0)
      Me.LabNome.Name = "LabNome"
      Me.LabNome.Size = New System.Drawing.Size(35, 13)
      Me.LabNome.TabIndex = 2
      Me.LabNome.Text = "Nome"
      '
      'EmailEditDialog
      '
      Me.AcceptButton = Me.BotOK
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.CancelButton = Me.BotCancelar
      Me.ClientSize = New System.Drawing.Size(348, 103)
      Me.Controls.Add(Me.LabNome)
      Me.Controls.Add(Me.LabEmail)
      Me.Controls.Add(Me.BoxNome)
      Me.Controls.Add(Me.BoxEmail)
      Me.Controls.Add(Me.TableLayoutPanel1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "EditarNome"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = "Editar conta"
      Me.TableLayoutPanel1.ResumeLayout(false)
      Me.ResumeLayout(false)
      Me.PerformLayout

End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents BotCancelar As System.Windows.Forms.Button
  Friend WithEvents BoxEmail As System.Windows.Forms.TextBox
  Friend WithEvents LabEmail As System.Windows.Forms.Label
  Friend WithEvents BotOK As System.Windows.Forms.Button
  Friend WithEvents BoxNome As System.Windows.Forms.TextBox
  Friend WithEvents LabNome As System.Windows.Forms.Label
End Class
