' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), a Windows DLL that this machine
' lacks. It holds only the members that Form1 calls and reads the workbook with the ExcelDataReader
' package; src/LerPlanilhaExcel.vbproj compiles it into the program off Windows.
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Public Class OleDbConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        Public Property Provider As String
            Get
                Return Valor("Provider")
            End Get
            Set(value As String)
                Me("Provider") = value
            End Set
        End Property

        Public Property DataSource As String
            Get
                Return Valor("Data Source")
            End Get
            Set(value As String)
                Me("Data Source") = value
            End Set
        End Property

        Friend Function Valor(chave As String) As String
            Dim resultado As Object = Nothing
            TryGetValue(chave, resultado)
            Return CStr(resultado)
        End Function
    End Class

    Public Class OleDbConnection
        Friend ReadOnly Propriedades As New OleDbConnectionStringBuilder()

        Public Sub New(connectionString As String)
            Propriedades.ConnectionString = connectionString
        End Sub

        ' Each Fill opens and closes the workbook itself, so nothing stays open here.
        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits DataAdapter

        Private ReadOnly textoSelect As String
        Private ReadOnly conexao As OleDbConnection

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            textoSelect = selectCommandText
            conexao = selectConnection
        End Sub

        ' Reads the worksheet named between the Select's brackets ("Nome$"); with HDR=Yes its first
        ' row gives the column names. The cells keep their own values.
        Public Overrides Function Fill(dataSet As DataSet) As Integer
            Dim inicio As Integer = textoSelect.IndexOf("["c) + 1
            Dim nomePlanilha As String = textoSelect.Substring(inicio, textoSelect.LastIndexOf("]"c) - inicio).TrimEnd("$"c)
            Dim comCabecalho As Boolean = conexao.Propriedades.Valor("Extended Properties").Replace(" ", "").ToUpperInvariant().Contains("HDR=YES")
            Dim tabela As New DataTable()

            Using arquivo As FileStream = File.OpenRead(conexao.Propriedades.DataSource), leitor As IExcelDataReader = ExcelReaderFactory.CreateReader(arquivo)
                Do Until String.Equals(leitor.Name, nomePlanilha, StringComparison.OrdinalIgnoreCase)
                    If Not leitor.NextResult() Then
                        Throw New InvalidOperationException("A planilha '" & nomePlanilha & "' não existe em " & conexao.Propriedades.DataSource)
                    End If
                Loop
                Do While leitor.Read()
                    Dim valores(leitor.FieldCount - 1) As Object
                    leitor.GetValues(valores)
                    If tabela.Columns.Count = 0 Then
                        For i As Integer = 0 To valores.Length - 1
                            tabela.Columns.Add(If(comCabecalho, CStr(valores(i)), "F" & (i + 1)), GetType(Object))
                        Next
                        If comCabecalho Then Continue Do
                    End If
                    tabela.Rows.Add(valores)
                Loop
            End Using
            Return Fill(dataSet, "Table", tabela.CreateDataReader(), 0, 0)
        End Function
    End Class
End Namespace
