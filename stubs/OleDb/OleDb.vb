' Stand-in for System.Data.OleDb with the Microsoft Jet 4.0 provider, compiled into the program so
' that its types take the place of the framework's. It reads the connection string as the program
' writes it: a Jet database (def2.dat, ai2.dat) is a SQLite file read through Mono.Data.Sqlite, and
' Extended Properties "Excel 8.0" open a workbook (.xls or .xlsx) through ExcelDataReader, whose
' sheets are the tables Sheet1$, ... with the first row naming the columns when HDR=YES.
' Only the members the program calls are here.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        ' DBSCHEMA_TABLES
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public NotInheritable Class OleDbParameterCollection
        ' Jet binds ? markers by position, so only the order of the values counts, not the names.
        Friend ReadOnly Valores As New List(Of Object)

        ''' <summary>
        ''' parameterName is ignored and nothing is returned, unlike the framework's AddWithValue,
        ''' which returns the OleDbParameter it adds, carrying that name.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Valores.Add(If(value, DBNull.Value))
        End Sub
    End Class

    Public NotInheritable Class OleDbConnection
        Private ReadOnly Fonte As String
        Private ReadOnly Excel As Boolean
        Private ReadOnly Cabecalho As Boolean = True
        Friend Banco As SqliteConnection
        ' Excel: sheet name as Jet lists it (Sheet1$) -> its rows, first the column names.
        Friend Planilhas As Dictionary(Of String, List(Of Object()))

        ''' <summary>
        ''' The Provider keyword is never read, so any or no provider gives the same connection,
        ''' unlike the framework, which throws when the connection string names no OLE DB provider.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim partes As New DbConnectionStringBuilder()
            partes.ConnectionString = connectionString
            Dim valor As Object = Nothing
            If partes.TryGetValue("Data Source", valor) Then Fonte = CStr(valor)
            ' The program writes paths with backslashes; native SQLite does not see MONO_IOMAP.
            Fonte = If(Fonte, "").Replace("\"c, Path.DirectorySeparatorChar)
            If partes.TryGetValue("Extended Properties", valor) Then
                Dim propriedades = CStr(valor)
                Excel = propriedades.StartsWith("Excel", StringComparison.OrdinalIgnoreCase)
                Cabecalho = Not Regex.IsMatch(propriedades, "HDR\s*=\s*NO", RegexOptions.IgnoreCase)
            End If
        End Sub

        Public Sub Open()
            If Not File.Exists(Fonte) Then Throw New OleDbException("Could not find file '" & Fonte & "'.")
            Try
                If Excel Then
                    Planilhas = LerPasta(Fonte)
                Else
                    Dim conexao As New SqliteConnectionStringBuilder()
                    conexao.DataSource = Fonte
                    Banco = New SqliteConnection(conexao.ConnectionString)
                    Banco.Open()
                End If
            Catch ex As Exception When TypeOf ex Is SqliteException OrElse TypeOf ex Is IOException OrElse Excel
                Throw New OleDbException("The Microsoft Jet database engine cannot open the file '" & Fonte & "'.", ex)
            End Try
        End Sub

        Public Sub Close()
            If Banco IsNot Nothing Then Banco.Dispose()
            Banco = Nothing
            Planilhas = Nothing
        End Sub

        ''' <summary>
        ''' The schema Guid is ignored and every table is listed as TABLE, with only four of the
        ''' columns the framework's schema table carries.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim tabela As New DataTable("Tables")
            For Each coluna In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                tabela.Columns.Add(coluna, GetType(String))
            Next
            Dim nomes As New List(Of String)
            If Planilhas IsNot Nothing Then
                nomes.AddRange(Planilhas.Keys)
            Else
                Dim leitor = New OleDbCommand("Select name From sqlite_master Where type='table'", Me).ExecuteReader()
                While leitor.Read()
                    nomes.Add(CStr(leitor("name")))
                End While
            End If
            nomes.Sort(StringComparer.OrdinalIgnoreCase)
            For Each nome In nomes
                Dim linha As Object() = {DBNull.Value, DBNull.Value, nome, "TABLE"}
                Dim serve = True
                For i = 0 To Math.Min(If(restrictions, {}).Length, 4) - 1
                    If restrictions(i) IsNot Nothing AndAlso Not String.Equals(CStr(restrictions(i)), TryCast(linha(i), String), StringComparison.OrdinalIgnoreCase) Then serve = False
                Next
                If serve Then tabela.Rows.Add(linha)
            Next
            Return tabela
        End Function

        ''' <summary>Every sheet of the workbook, as Jet names it: Sheet1$, or 'My sheet$' when the name
        ''' holds other than letters, digits and _.</summary>
        Private Shared Function LerPasta(ByVal arquivo As String) As Dictionary(Of String, List(Of Object()))
            Dim pasta As New Dictionary(Of String, List(Of Object()))(StringComparer.OrdinalIgnoreCase)
            Using fluxo = File.Open(arquivo, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using leitor = ExcelReaderFactory.CreateReader(fluxo)
                    Do
                        Dim linhas As New List(Of Object())
                        While leitor.Read()
                            Dim celulas(leitor.FieldCount - 1) As Object
                            For i = 0 To leitor.FieldCount - 1
                                celulas(i) = If(leitor.GetValue(i), DBNull.Value)
                            Next
                            linhas.Add(celulas)
                        End While
                        ' Rows left blank at the end of the sheet are not part of its range.
                        While linhas.Count > 0 AndAlso linhas(linhas.Count - 1).All(Function(c) c Is DBNull.Value)
                            linhas.RemoveAt(linhas.Count - 1)
                        End While
                        Dim nome = leitor.Name & "$"
                        If Not Regex.IsMatch(nome, "^\w+\$$") Then nome = "'" & nome & "'"
                        pasta(nome) = linhas
                    Loop While leitor.NextResult()
                End Using
            End Using
            Return pasta
        End Function

        ''' <summary>Select col, [col 2] ... | * From [Sheet1$] on a sheet: the named columns of every row
        ''' under the header, as Jet gives them.</summary>
        Friend Function SelecionarPlanilha(ByVal sql As String) As OleDbDataReader
            Dim consulta = Regex.Match(sql, "^\s*Select\s+(?<colunas>.+?)\s+From\s+(?<tabela>\[[^\]]*\]|\S+)\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not consulta.Success Then Throw New OleDbException("Syntax error in query. Incomplete query clause.")
            Dim nomeTabela = consulta.Groups("tabela").Value.Trim("["c, "]"c)
            Dim linhas As List(Of Object()) = Nothing
            If Not Planilhas.TryGetValue(nomeTabela, linhas) AndAlso Not Planilhas.TryGetValue("'" & nomeTabela & "'", linhas) Then
                Throw New OleDbException("The Microsoft Jet database engine could not find the object '" & nomeTabela & "'. Make sure the object exists and that you spell its name and the path name correctly.")
            End If
            Dim largura = If(linhas.Count = 0, 0, linhas.Max(Function(l) l.Length))
            Dim cabecalhos(largura - 1) As String
            For i = 0 To largura - 1
                Dim titulo = If(Cabecalho AndAlso i < linhas(0).Length, linhas(0)(i), DBNull.Value)
                cabecalhos(i) = If(titulo Is DBNull.Value, "F" & (i + 1), Convert.ToString(titulo))
            Next
            Dim escolhidas As New List(Of Integer)
            For Each pedida As Match In Regex.Matches(consulta.Groups("colunas").Value, "\[(?<n>[^\]]*)\]|(?<n>[^,\s][^,]*)")
                Dim nome = pedida.Groups("n").Value.Trim()
                If nome = "*" Then
                    escolhidas.AddRange(Enumerable.Range(0, largura))
                Else
                    Dim indice = Array.FindIndex(cabecalhos, Function(c) String.Equals(c, nome, StringComparison.OrdinalIgnoreCase))
                    ' Jet takes a name it does not know for a parameter that was not given.
                    If indice < 0 Then Throw New OleDbException("No value given for one or more required parameters.")
                    escolhidas.Add(indice)
                End If
            Next
            Dim resultado As New List(Of Object())
            For Each linha In linhas.Skip(If(Cabecalho, 1, 0))
                resultado.Add(escolhidas.Select(Function(i) If(i < linha.Length, linha(i), DBNull.Value)).ToArray())
            Next
            Return New OleDbDataReader(escolhidas.Select(Function(i) cabecalhos(i)).ToArray(), resultado)
        End Function
    End Class

    Public NotInheritable Class OleDbCommand
        Private ReadOnly Texto As String
        Private ReadOnly Conexao As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Texto = cmdText
            Conexao = connection
        End Sub

        ''' <summary>The rows are read at once, so an open reader holds no lock on the file while the
        ''' program writes through another connection, as Jet allows.</summary>
        Public Function ExecuteReader() As OleDbDataReader
            If Conexao.Planilhas IsNot Nothing Then Return Conexao.SelecionarPlanilha(Texto)
            Try
                Using comando = Comando_(), leitor = comando.ExecuteReader()
                    Dim nomes(leitor.FieldCount - 1) As String
                    For i = 0 To nomes.Length - 1
                        nomes(i) = leitor.GetName(i)
                    Next
                    Dim linhas As New List(Of Object())
                    While leitor.Read()
                        Dim valores(nomes.Length - 1) As Object
                        leitor.GetValues(valores)
                        linhas.Add(valores)
                    End While
                    Return New OleDbDataReader(nomes, linhas)
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Function ExecuteNonQuery() As Integer
            If Conexao.Planilhas IsNot Nothing Then Throw New OleDbException("Operation must use an updateable query.")
            Try
                Using comando = Comando_()
                    Return comando.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Private Function Comando_() As SqliteCommand
            If Conexao.Banco Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            Dim comando As New SqliteCommand(Texto, Conexao.Banco)
            For Each valor In Parameters.Valores
                comando.Parameters.Add(New SqliteParameter() With {.Value = valor})
            Next
            Return comando
        End Function
    End Class

    Public NotInheritable Class OleDbDataReader
        Private ReadOnly Nomes As String()
        Private ReadOnly Linhas As List(Of Object())
        Private Atual As Integer = -1
        Private Fechado As Boolean

        Friend Sub New(ByVal nomes As String(), ByVal linhas As List(Of Object()))
            Me.Nomes = nomes
            Me.Linhas = linhas
        End Sub

        Public Function Read() As Boolean
            If Fechado Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If Atual < Linhas.Count Then Atual += 1
            Return Atual < Linhas.Count
        End Function

        ''' <summary>The column by name, the exact name first, then ignoring case.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                If Fechado Then Throw New InvalidOperationException("Invalid attempt to read when reader is closed.")
                Dim i = Array.IndexOf(Nomes, name)
                If i < 0 Then i = Array.FindIndex(Nomes, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Throw New IndexOutOfRangeException(name)
                If Atual < 0 OrElse Atual >= Linhas.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return Linhas(Atual)(i)
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return Fechado
            End Get
        End Property

        Public Sub Close()
            Fechado = True
        End Sub
    End Class

End Namespace
