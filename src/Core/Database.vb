Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Opens connections with the connection string EMR of web.config, and reads and writes DTOs whose
    ''' property names are the column names of their table.
    ''' </summary>
    Friend Module Database

        Public Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            con.Open()
            Return con
        End Function

        Public Function CreateCommand(con As NpgsqlConnection, sql As String, ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd
        End Function

        Public Function LoadTable(sql As String, ParamArray values() As Object) As DataTable
            Dim dt As New DataTable()
            Using con As NpgsqlConnection = OpenConnection(), adapter As New NpgsqlDataAdapter(CreateCommand(con, sql, values))
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Fills dto from the first row the query gives, column by column; Nothing where it gives no row.
        ''' Null columns leave the property as it is.
        ''' </summary>
        Public Function LoadRow(Of T As New)(sql As String, ParamArray values() As Object) As T
            Using con As NpgsqlConnection = OpenConnection(), reader As NpgsqlDataReader = CreateCommand(con, sql, values).ExecuteReader()
                If Not reader.Read() Then Return Nothing
                Dim dto As New T()
                For i As Integer = 0 To reader.FieldCount - 1
                    If Not reader.IsDBNull(i) Then CallByName(dto, reader.GetName(i), CallType.Let, reader.GetValue(i))
                Next
                Return dto
            End Using
        End Function

        ''' <summary>
        ''' Inserts the row of dto's key columns, or updates its other columns where that row exists. Dates
        ''' never set are written as null. extraInsertColumns are set on insert only, from SQL expressions.
        ''' </summary>
        Public Function SaveRow(table As String, keys() As String, columns() As String, dto As Object, Optional extraInsertColumns As String = "", Optional extraInsertValues As String = "") As Boolean
            Dim all As String() = keys.Concat(columns).ToArray()
            Dim sql As String = "INSERT INTO " & table & " (" & String.Join(", ", all) & extraInsertColumns & ") VALUES (@" & String.Join(", @", all) & extraInsertValues & ")" &
                " ON CONFLICT (" & String.Join(", ", keys) & ") DO UPDATE SET " & String.Join(", ", columns.Select(Function(c) c & " = EXCLUDED." & c))
            Using con As NpgsqlConnection = OpenConnection(), cmd As New NpgsqlCommand(sql, con)
                For Each column As String In all
                    Dim value As Object = CallByName(dto, column, CallType.Get)
                    If TypeOf value Is Date AndAlso value = Date.MinValue Then value = DBNull.Value
                    cmd.Parameters.AddWithValue(column, value)
                Next
                Return cmd.ExecuteNonQuery() > 0
            End Using
        End Function

    End Module

End Namespace
