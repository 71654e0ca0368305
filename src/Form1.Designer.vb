<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.txtTexto = New System.Windows.Forms.TextBox
        Me.trkbVolume = New System.Windows.Forms.TrackBar
        Me.trkbVelocidade = New System.Windows.Forms.TrackBar
        Me.txtExportar = New System.Windows.Forms.TextBox
        Me.btnProcurar = New System.Windows.Forms.Button
        Me.btnFalar = New System.Windows.Forms.Button
        Me.btnExportar = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.svfdlg1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.trkbVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkbVelocidade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTexto
        '
        Me.txtTexto.Location = New System.Drawing.Point(13, 30)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTexto.Size = New System.Drawing.Size(322, 202)
        Me.txtTexto.TabIndex = 0
        Me.txtTexto.Text = "To be or not to be  that  is the question"
        '
        'trkbVolume
        '
        Me.trkbVolume.Location = New System.Drawing.Point(13, 256)
        Me.trkbVolume.Maximum = 100
        Me.trkbVolume.Name = "trkbVolume"
        Me.trkbVolume.Size = New System.Drawing.Size(322, 45)
        Me.trkbVolume.TabIndex = 1
        '
        'trkbVelocidade
        '
        Me.trkbVelocidade.Location = New System.Drawing.Point(13, 308)
        Me.trkbVelocidade.Minimum = -10
        Me.trkbVelocidade.Name = "trkbVelocidade"
        Me.trkbVelocidade.Size = New System.Drawing.Size(322, 45)
        Me.trkbVelocidade.TabIndex = 2
        '
        'txtExportar
        '
        Me.txtExportar.Location = New System.Drawing.Point(25, 350)
        Me.txtExportar.Name = "txtExportar"
        Me.txtExportar.Size = New System.Drawing.Size(276, 20)
        Me.txtExportar.TabIndex = 3
        '
        'btnProcurar
        '
        Me.btnProcurar.Location = New System.Drawing.Point(307, 348)
        Me.btnProcurar.Name = "btnProcurar"
        Me.btnProcurar.Size = New System.Drawing.Size(28, 23)
        Me.btnProcurar.TabIndex = 4
        Me.btnProcurar.Text = "..."
        Me.btnProcurar.UseVisualStyleBackColor = True
        '
        'btnFalar
        '
        Me.btnFalar.Location = New System.Drawing.Point(25, 383)
        Me.btnFalar.Name = "btnFalar"
        Me.btnFalar.Size = New System.Drawing.Size(75, 23)
        Me.btnFalar.TabIndex = 5
        Me.btnFalar.Text = "Falar"
        Me.btnFalar.UseVisualStyleBackColor = True
        '
        'btnExportar
        '
        Me.btnExportar.Location = New System.Drawing.Point(124, 383)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(75, 23)
        Me.btnExportar.TabIndex = 6
        Me.btnExportar.Text = "Exportar"
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(226, 383)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 23)
        Me.btnSair.TabIndex = 7
        Me.btnSair.Text = "Encerrar"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Digite o seu texto aqui"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Volume"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 289)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Velocidade"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 418)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.btnFalar)
        Me.Controls.Add(Me.btnProcurar)
        Me.Controls.Add(Me.txtExportar)
        Me.Controls.Add(Me.trkbVelocidade)
        Me.Controls.Add(Me.trkbVolume)
        Me.Controls.Add(Me.txtTexto)
        Me.Name = "Form1"
        Me.Text = "Sintetizando Voz"
        CType(Me.trkbVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkbVelocidade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTexto As System.Windows.Forms.TextBox
    Friend WithEvents trkbVolume As System.Windows.Forms.TrackBar
    Friend WithEvents trkbVelocidade As System.Windows.Forms.TrackBar
    Friend WithEvents txtExportar As System.Windows.Forms.TextBox
    Friend WithEvents btnProcurar As System.Windows.Forms.Button
    Friend WithEvents btnFalar As System.Windows.Forms.Button
    Friend WithEvents btnExportar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents svfdlg1 As System.Windows.Forms.SaveFileDialog

End Class
