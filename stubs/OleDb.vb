' Stand-in for System.Data.OleDb with the Jet OLE DB provider's Excel 8.0 driver: Mono doesn't implement
' OleDb and the Jet provider is a Windows DLL. Compiled into the program where the real one can't be had;
' it reads the workbook with ExcelDataReader and holds only the members Form1.LoadData calls.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Names the workbook through the connection string's Data Source.
    ''' </summary>
    Public Class OleDbConnection
        Friend ReadOnly DataSource As String

        Public Sub New(connectionString As String)
            Dim builder As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            ' The program builds a Windows path.
            DataSource = CStr(builder("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
        End Sub

        Public Sub Close()
        End Sub
    End Class

    ''' <summary>
    ''' Runs "select * from [Sheet$]": the sheet's first row names the columns, each later row is a row of
    ''' text (IMEX=1), and an empty cell is DBNull.
    ''' </summary>
    Public Class OleDbDataAdapter
        Private ReadOnly selectCommandText As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(selectCommandText As String, connection As OleDbConnection)
            Me.selectCommandText = selectCommandText
            Me.connection = connection
        End Sub

        Public ReadOnly Property TableMappings As New DataTableMappingCollection

        Public Function Fill(dataTable As DataTable) As Integer
            Dim sheet As String = Regex.Match(selectCommandText, "\[(.*)\$\]").Groups(1).Value

            Using stream As FileStream = File.OpenRead(connection.DataSource), reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do Until String.Equals(reader.Name, sheet, StringComparison.OrdinalIgnoreCase)
                    If Not reader.NextResult() Then
                        Throw New DataException("The Microsoft Jet database engine could not find the object '" & sheet & "$'. Make sure the object exists and that you spell its name and the path name correctly.")
                    End If
                Loop

                If reader.Read() Then
                    For i As Integer = 0 To reader.FieldCount - 1
                        dataTable.Columns.Add(Convert.ToString(reader.GetValue(i), CultureInfo.InvariantCulture))
                    Next
                End If
                Do While reader.Read()
                    Dim row As DataRow = dataTable.NewRow()
                    For i As Integer = 0 To dataTable.Columns.Count - 1
                        Dim value As Object = reader.GetValue(i)
                        row(i) = If(value Is Nothing, DBNull.Value, Convert.ToString(value, CultureInfo.InvariantCulture))
                    Next
                    dataTable.Rows.Add(row)
                Loop
            End Using
            Return dataTable.Rows.Count
        End Function
    End Class
End Namespace
