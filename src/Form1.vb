' Lets the user browse for an Excel workbook and load one named worksheet into a grid. The browse
' handler only fills the path box. The import handler reads the path and sheet-name boxes, queries
' that sheet through the Jet OLE DB provider and binds the resulting table to dgvDados.
Imports System.Data
Imports System.Data.OleDb

Public Class Form1

    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click

        If String.IsNullOrWhiteSpace(txtCaminhoArquivoExcel.Text) Then
            MessageBox.Show("Infome o caminho da planilha Excel", "Caminho Planilha", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(txtNomePlanilhaExcel.Text) Then
            MessageBox.Show("Infome o nome da planilha Excel", "Nome Planilha", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim caminhoArquivo As String = txtCaminhoArquivoExcel.Text
        ' Jet exposes each worksheet as a table whose name ends in $, so a sheet typed as Vendas
        ' is queried as Vendas$.
        Dim nomePlanilha As String = txtNomePlanilhaExcel.Text + "$"
        Dim dsExcel As DataSet

        Dim adapExcel As OleDbDataAdapter
        Dim conExcel As OleDbConnection = Nothing

        Try
            Dim construtorConexao As New OleDbConnectionStringBuilder()
            construtorConexao.Provider = "Microsoft.Jet.OLEDB.4.0"
            construtorConexao.DataSource = caminhoArquivo
            ' Excel 8.0 selects the workbook format, and HDR=Yes makes the first sheet row supply
            ' the column names rather than data.
            construtorConexao("Extended Properties") = "Excel 8.0;HDR=Yes"
            conExcel = New OleDbConnection(construtorConexao.ConnectionString)
            ' Closing brackets are stripped so the name cannot end the bracketed identifier early,
            ' e.g. A]B$ becomes AB$.
            adapExcel = New OleDbDataAdapter("Select * from [" + nomePlanilha.Replace("]", "") + "]", conExcel)
            adapExcel.TableMappings.Add("Table", "tabelaExcel")
            dsExcel = New DataSet()
            adapExcel.Fill(dsExcel)

            ' The single query yields one table, so Tables(0) is the one the mapping names
            ' tabelaExcel.
            dgvDados.DataSource = dsExcel.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conExcel.Close()
        End Try
    End Sub

    Private Sub btnLocalizar_Click(sender As Object, e As EventArgs) Handles btnLocalizar.Click
        Dim arquivo As String

        ofd1.Multiselect = True
        ofd1.Title = "Selecionar Arquivos"
        ofd1.InitialDirectory = "C:\dados"
        ofd1.Filter = "Excel (*.xls;*.xlsx)|*.xls;*.xlsx|All files (*.*)|*.*"
        ofd1.CheckFileExists = True
        ofd1.CheckPathExists = True
        ' FilterIndex is 1-based, so 2 picks the second filter pair and the dialog opens showing
        ' all files.
        ofd1.FilterIndex = 2
        ofd1.RestoreDirectory = True
        ofd1.ReadOnlyChecked = True
        ofd1.ShowReadOnly = True

        If ofd1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Põe na caixa o caminho do arquivo selecionado, no lugar do texto que havia
            For Each arquivo In ofd1.FileNames

                ' With several files selected, each pass overwrites the box, leaving only the last
                ' name.
                txtCaminhoArquivoExcel.Text = arquivo
                Try
                Catch exc As System.Security.SecurityException

                    MessageBox.Show("Erro de segurança Contate o administrador de segurança da rede." & vbLf & vbLf & "Mensagem : " & exc.Message + vbLf & vbLf & "Detalhes (enviar ao suporte):" + vbLf & vbLf & exc.StackTrace)
                Catch
                    MessageBox.Show("Não é possível exibir a imagem : " + arquivo.Substring(arquivo.LastIndexOf("\"c)))
                End Try
            Next
        End If
    End Sub
End Class
