<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppBD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppBD))
        Me.grpClientes = New System.Windows.Forms.GroupBox
        Me.txtEstado = New System.Windows.Forms.TextBox
        Me.txtNascimento = New System.Windows.Forms.TextBox
        Me.txtComentarios = New System.Windows.Forms.TextBox
        Me.grpBotoes = New System.Windows.Forms.GroupBox
        Me.btnEncerrar = New System.Windows.Forms.Button
        Me.btnEliminar = New System.Windows.Forms.Button
        Me.btnAtualizar = New System.Windows.Forms.Button
        Me.btnNovo = New System.Windows.Forms.Button
        Me.btnUltimo = New System.Windows.Forms.Button
        Me.btnProximo = New System.Windows.Forms.Button
        Me.btnAnterior = New System.Windows.Forms.Button
        Me.btnPrimeiro = New System.Windows.Forms.Button
        Me.lblComentários = New System.Windows.Forms.Label
        Me.lblNascimento = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblEstado = New System.Windows.Forms.Label
        Me.txtCidade = New System.Windows.Forms.TextBox
        Me.lblCidade = New System.Windows.Forms.Label
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.lblEndereco = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.lblNome = New System.Windows.Forms.Label
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.lblCodigo = New System.Windows.Forms.Label
        Me.statusAppBD = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.grpClientes.SuspendLayout()
        Me.grpBotoes.SuspendLayout()
        Me.statusAppBD.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpClientes
        '
        Me.grpClientes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpClientes.Controls.Add(Me.txtEstado)
        Me.grpClientes.Controls.Add(Me.txtNascimento)
        Me.grpClientes.Controls.Add(Me.txtComentarios)
        Me.grpClientes.Controls.Add(Me.grpBotoes)
        Me.grpClientes.Controls.Add(Me.lblComentários)
        Me.grpClientes.Controls.Add(Me.lblNascimento)
        Me.grpClientes.Controls.Add(Me.txtEmail)
        Me.grpClientes.Controls.Add(Me.lblEmail)
        Me.grpClientes.Controls.Add(Me.lblEstado)
        Me.grpClientes.Controls.Add(Me.txtCidade)
        Me.grpClientes.Controls.Add(Me.lblCidade)
        Me.grpClientes.Controls.Add(Me.txtEndereco)
        Me.grpClientes.Controls.Add(Me.lblEndereco)
        Me.grpClientes.Controls.Add(Me.txtNome)
        Me.grpClientes.Controls.Add(Me.lblNome)
        Me.grpClientes.Controls.Add(Me.txtCodigo)
        Me.grpClientes.Controls.Add(Me.lblCodigo)
        Me.grpClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpClientes.Location = New System.Drawing.Point(12, 12)
        Me.grpClientes.Name = "grpClientes"
        Me.grpClientes.Size = New System.Drawing.Size(481, 452)
        Me.grpClientes.TabIndex = 0
        Me.grpClientes.TabStop = False
        Me.grpClientes.Text = "Dados do Cliente"
        '
        'txtEstado
        '
        Me.txtEstado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.HistoryList
        Me.txtEstado.Location = New System.Drawing.Point(397, 165)
        Me.txtEstado.MaxLength = 2
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(50, 21)
        Me.txtEstado.TabIndex = 5
        Me.txtEstado.WordWrap = False
        '
        'txtNascimento
        '
        Me.txtNascimento.Location = New System.Drawing.Point(115, 246)
        Me.txtNascimento.Name = "txtNascimento"
        Me.txtNascimento.Size = New System.Drawing.Size(120, 21)
        Me.txtNascimento.TabIndex = 7
        '
        'txtComentarios
        '
        Me.txtComentarios.Location = New System.Drawing.Point(115, 285)
        Me.txtComentarios.Multiline = True
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(347, 112)
        Me.txtComentarios.TabIndex = 8
        '
        'grpBotoes
        '
        Me.grpBotoes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpBotoes.Controls.Add(Me.btnEncerrar)
        Me.grpBotoes.Controls.Add(Me.btnEliminar)
        Me.grpBotoes.Controls.Add(Me.btnAtualizar)
        Me.grpBotoes.Controls.Add(Me.btnNovo)
        Me.grpBotoes.Controls.Add(Me.btnUltimo)
        Me.grpBotoes.Controls.Add(Me.btnProximo)
        Me.grpBotoes.Controls.Add(Me.btnAnterior)
        Me.grpBotoes.Controls.Add(Me.btnPrimeiro)
        Me.grpBotoes.Location = New System.Drawing.Point(0, 403)
        Me.grpBotoes.Name = "grpBotoes"
        Me.grpBotoes.Size = New System.Drawing.Size(481, 43)
        Me.grpBotoes.TabIndex = 1
        Me.grpBotoes.TabStop = False
        '
        'btnEncerrar
        '
        Me.btnEncerrar.Location = New System.Drawing.Point(393, 13)
        Me.btnEncerrar.Name = "btnEncerrar"
        Me.btnEncerrar.Size = New System.Drawing.Size(75, 23)
        Me.btnEncerrar.TabIndex = 7
        Me.btnEncerrar.Text = "Encerra"
        Me.btnEncerrar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.btnEliminar.Location = New System.Drawing.Point(321, 13)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(72, 23)
        Me.btnEliminar.TabIndex = 6
        Me.btnEliminar.Text = "Elimina"
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Location = New System.Drawing.Point(254, 13)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(67, 23)
        Me.btnAtualizar.TabIndex = 5
        Me.btnAtualizar.Text = "Atualiza"
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnNovo
        '
        Me.btnNovo.Location = New System.Drawing.Point(192, 13)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(62, 23)
        Me.btnNovo.TabIndex = 4
        Me.btnNovo.Text = "Novo"
        Me.btnNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'btnUltimo
        '
        Me.btnUltimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUltimo.Location = New System.Drawing.Point(121, 13)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(39, 23)
        Me.btnUltimo.TabIndex = 3
        Me.btnUltimo.Text = ">|"
        Me.btnUltimo.UseVisualStyleBackColor = False
        '
        'btnProximo
        '
        Me.btnProximo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnProximo.Location = New System.Drawing.Point(82, 13)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(39, 23)
        Me.btnProximo.TabIndex = 2
        Me.btnProximo.Text = ">"
        Me.btnProximo.UseVisualStyleBackColor = False
        '
        'btnAnterior
        '
        Me.btnAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnterior.Location = New System.Drawing.Point(43, 13)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(39, 23)
        Me.btnAnterior.TabIndex = 1
        Me.btnAnterior.Text = "<"
        Me.btnAnterior.UseVisualStyleBackColor = False
        '
        'btnPrimeiro
        '
        Me.btnPrimeiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrimeiro.Location = New System.Drawing.Point(4, 13)
        Me.btnPrimeiro.Name = "btnPrimeiro"
        Me.btnPrimeiro.Size = New System.Drawing.Size(39, 23)
        Me.btnPrimeiro.TabIndex = 0
        Me.btnPrimeiro.Text = "|<"
        Me.btnPrimeiro.UseVisualStyleBackColor = False
        '
        'lblComentários
        '
        Me.lblComentários.AutoSize = True
        Me.lblComentários.Location = New System.Drawing.Point(26, 285)
        Me.lblComentários.Name = "lblComentários"
        Me.lblComentários.Size = New System.Drawing.Size(88, 15)
        Me.lblComentários.TabIndex = 14
        Me.lblComentários.Text = "Comentários"
        '
        'lblNascimento
        '
        Me.lblNascimento.AutoSize = True
        Me.lblNascimento.Location = New System.Drawing.Point(26, 246)
        Me.lblNascimento.Name = "lblNascimento"
        Me.lblNascimento.Size = New System.Drawing.Size(83, 15)
        Me.lblNascimento.TabIndex = 12
        Me.lblNascimento.Text = "Nascimento"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(115, 204)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(347, 21)
        Me.txtEmail.TabIndex = 6
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(26, 211)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(44, 15)
        Me.lblEmail.TabIndex = 10
        Me.lblEmail.Text = "Email"
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.Location = New System.Drawing.Point(340, 171)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(51, 15)
        Me.lblEstado.TabIndex = 8
        Me.lblEstado.Text = "Estado"
        '
        'txtCidade
        '
        Me.txtCidade.Location = New System.Drawing.Point(115, 164)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(218, 21)
        Me.txtCidade.TabIndex = 4
        '
        'lblCidade
        '
        Me.lblCidade.AutoSize = True
        Me.lblCidade.Location = New System.Drawing.Point(26, 171)
        Me.lblCidade.Name = "lblCidade"
        Me.lblCidade.Size = New System.Drawing.Size(52, 15)
        Me.lblCidade.TabIndex = 6
        Me.lblCidade.Text = "Cidade"
        '
        'txtEndereco
        '
        Me.txtEndereco.Location = New System.Drawing.Point(115, 119)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(347, 21)
        Me.txtEndereco.TabIndex = 3
        '
        'lblEndereco
        '
        Me.lblEndereco.AutoSize = True
        Me.lblEndereco.Location = New System.Drawing.Point(26, 126)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(68, 15)
        Me.lblEndereco.TabIndex = 4
        Me.lblEndereco.Text = "Endereço"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(115, 78)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(347, 21)
        Me.txtNome.TabIndex = 2
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Location = New System.Drawing.Point(26, 81)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(45, 15)
        Me.lblNome.TabIndex = 2
        Me.lblNome.Text = "Nome"
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(115, 37)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(63, 29)
        Me.txtCodigo.TabIndex = 1
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.Location = New System.Drawing.Point(26, 40)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(52, 15)
        Me.lblCodigo.TabIndex = 0
        Me.lblCodigo.Text = "Código"
        '
        'statusAppBD
        '
        Me.statusAppBD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.statusAppBD.Location = New System.Drawing.Point(0, 467)
        Me.statusAppBD.Name = "statusAppBD"
        Me.statusAppBD.Size = New System.Drawing.Size(505, 22)
        Me.statusAppBD.TabIndex = 2
        Me.statusAppBD.Text = "www.exemplo.example"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(100, 17)
        Me.ToolStripStatusLabel1.Text = "www.exemplo.example"
        '
        'frmAppBD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 489)
        Me.Controls.Add(Me.statusAppBD)
        Me.Controls.Add(Me.grpClientes)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAppBD"
        Me.Text = "Aplicação de Acesso a Banco de dados SQL Server"
        Me.grpClientes.ResumeLayout(False)
        Me.grpClientes.PerformLayout()
        Me.grpBotoes.ResumeLayout(False)
        Me.statusAppBD.ResumeLayout(False)
        Me.statusAppBD.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpClientes As System.Windows.Forms.GroupBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents lblNascimento As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents lblCidade As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents lblEndereco As System.Windows.Forms.Label
    Friend WithEvents txtComentarios As System.Windows.Forms.TextBox
    Friend WithEvents lblComentários As System.Windows.Forms.Label
    Friend WithEvents grpBotoes As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrimeiro As System.Windows.Forms.Button
    Friend WithEvents btnEncerrar As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents btnUltimo As System.Windows.Forms.Button
    Friend WithEvents btnProximo As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents statusAppBD As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNascimento As System.Windows.Forms.TextBox
    Friend WithEvents txtEstado As System.Windows.Forms.TextBox

End Class
