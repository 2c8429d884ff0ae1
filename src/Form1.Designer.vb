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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.dgvDados = New System.Windows.Forms.DataGridView()
        Me.txtCaminhoArquivoExcel = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLocalizar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNomePlanilhaExcel = New System.Windows.Forms.TextBox()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImportar
        '
        Me.btnImportar.BackColor = System.Drawing.Color.White
        Me.btnImportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportar.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.btnImportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportar.Location = New System.Drawing.Point(195, 494)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(610, 54)
        Me.btnImportar.TabIndex = 0
        Me.btnImportar.Text = "Acessar o Excel e Importar a Planilha para o DataGridView"
        Me.btnImportar.UseVisualStyleBackColor = False
        '
        'dgvDados
        '
        Me.dgvDados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDados.Location = New System.Drawing.Point(22, 24)
        Me.dgvDados.Name = "dgvDados"
        Me.dgvDados.Size = New System.Drawing.Size(783, 395)
        Me.dgvDados.TabIndex = 1
        '
        'txtCaminhoArquivoExcel
        '
        Me.txtCaminhoArquivoExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaminhoArquivoExcel.Location = New System.Drawing.Point(195, 428)
        Me.txtCaminhoArquivoExcel.Name = "txtCaminhoArquivoExcel"
        Me.txtCaminhoArquivoExcel.Size = New System.Drawing.Size(572, 22)
        Me.txtCaminhoArquivoExcel.TabIndex = 2
        Me.txtCaminhoArquivoExcel.Text = "C:\Users\user\Documents\PlanilhaTeste.xls"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 431)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Caminho do Arquivo Excel"
        '
        'btnLocalizar
        '
        Me.btnLocalizar.BackColor = System.Drawing.Color.White
        Me.btnLocalizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLocalizar.Image = CType(resources.GetObject("btnLocalizar.Image"), System.Drawing.Image)
        Me.btnLocalizar.Location = New System.Drawing.Point(768, 426)
        Me.btnLocalizar.Name = "btnLocalizar"
        Me.btnLocalizar.Size = New System.Drawing.Size(37, 25)
        Me.btnLocalizar.TabIndex = 4
        Me.btnLocalizar.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 463)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Nome da Planilha Excel"
        '
        'txtNomePlanilhaExcel
        '
        Me.txtNomePlanilhaExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomePlanilhaExcel.Location = New System.Drawing.Point(195, 460)
        Me.txtNomePlanilhaExcel.Name = "txtNomePlanilhaExcel"
        Me.txtNomePlanilhaExcel.Size = New System.Drawing.Size(610, 22)
        Me.txtNomePlanilhaExcel.TabIndex = 6
        Me.txtNomePlanilhaExcel.Text = "IDH"
        '
        'ofd1
        '
        Me.ofd1.FileName = "ofd1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(822, 556)
        Me.Controls.Add(Me.txtNomePlanilhaExcel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnLocalizar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCaminhoArquivoExcel)
        Me.Controls.Add(Me.dgvDados)
        Me.Controls.Add(Me.btnImportar)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Planilha Excel"
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImportar As System.Windows.Forms.Button
    Friend WithEvents dgvDados As System.Windows.Forms.DataGridView
    Friend WithEvents txtCaminhoArquivoExcel As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLocalizar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNomePlanilhaExcel As System.Windows.Forms.TextBox
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog

End Class
