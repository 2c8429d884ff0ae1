Imports System.Windows.Forms
Imports Xunit

' Todos os testes que abrem formulários ficam nesta classe: o xunit roda classes em paralelo, e
' duas threads de interface derrubam o Windows Forms do Mono.
Public Class Form1Testes

    Private Class Aplicacao
        Inherits Global.LerPlanilhaExcel.My.MyApplication

        Public Function FormularioPrincipal() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub InicioAbreForm1ComSeusRecursos()
        Using formulario = Assert.IsType(Of Form1)(New Aplicacao().FormularioPrincipal())
            Assert.NotNull(formulario.btnImportar.Image)
            Assert.NotNull(formulario.btnLocalizar.Image)
        End Using
    End Sub
End Class
