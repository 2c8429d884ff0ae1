Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' Todos os testes que abrem formulários ficam nesta classe: o xunit roda classes em paralelo, e
' duas threads de interface derrubam o Windows Forms do Mono.
Public Class Form1Testes

    ''' <summary>
    ''' Subclassing exposes the protected OnCreateMainForm, so the test can build the same startup
    ''' form the application would create without running its message loop.
    ''' </summary>
    Private Class Aplicacao
        Inherits Global.LerPlanilhaExcel.My.MyApplication

        Public Function FormularioPrincipal() As Form
            ' OnCreateMainForm is what fills MainForm, so it must run before MainForm is read.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub InicioAbreForm1ComSeusRecursos()
        ' Non-null button images show that the form's resources loaded, not only that the right
        ' type was created.
        Using formulario = Assert.IsType(Of Form1)(New Aplicacao().FormularioPrincipal())
            Assert.NotNull(formulario.btnImportar.Image)
            Assert.NotNull(formulario.btnLocalizar.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ImportarMostraAPlanilhaNomeadaNaGrade()
        Using formulario As New Form1()
            formulario.Show()
            formulario.txtCaminhoArquivoExcel.Text = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Planilhas.xls")
            formulario.txtNomePlanilhaExcel.Text = "IDH"
            ' PerformClick runs the click handler at once, so the grid is already bound when the
            ' assertions below run.
            formulario.btnImportar.PerformClick()

            Dim tabela = Assert.IsType(Of DataTable)(formulario.dgvDados.DataSource)
            Assert.Equal("tabelaExcel", tabela.TableName)
            Assert.Equal({"Pais", "IDH"}, tabela.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
            Assert.Equal(3, tabela.Rows.Count)
            ' The first sheet row supplies the column names, which leaves three data rows, and
            ' index 2 is the last of them.
            Assert.Equal({"Chile", 0.86}, tabela.Rows(2).ItemArray)
        End Using
    End Sub

    <Fact>
    Public Sub LocalizarPoeOCaminhoEscolhidoNaCaixa()
        Dim caminho As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Planilhas.xls")
        ' The half-second interval gives the modal dialog time to open before the tick fires.
        Using formulario As New Form1(), relogio As New System.Windows.Forms.Timer With {.Interval = 500}
            formulario.Show()
            formulario.ofd1.FileName = caminho
            ' O diálogo é modal: o relógio o responde com o botão de aceitar.
            AddHandler relogio.Tick, Sub()
                                         relogio.Stop()
                                         ' The last entry of OpenForms is taken as the open
                                         ' dialog, and its accept button confirms the FileName set
                                         ' on ofd1 above.
                                         Application.OpenForms(Application.OpenForms.Count - 1).AcceptButton.PerformClick()
                                     End Sub
            relogio.Start()
            ' This call blocks while the dialog is modal, and the timer's tick is what lets it
            ' return.
            formulario.btnLocalizar.PerformClick()

            Assert.Equal(caminho, formulario.txtCaminhoArquivoExcel.Text)
        End Using
    End Sub
End Class
