Imports Mono.Data.Sqlite

''' <summary>
''' A fresh data folder per test: the thirteen data files made from the shipped schema
''' (001_Monitoring/src/schema/*.sql, copied next to the test assembly as schema/), and the folder
''' made the current directory, where the program and the service open them by relative name.
''' </summary>
Public Module TestData
    Private last As String

    Public Function Fresh() As String
        If last IsNot Nothing AndAlso Directory.Exists(last) Then Directory.Delete(last, True)
        last = Path.Combine(Path.GetTempPath(), "monitoring-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(last)
        Dim schema As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema")
        For Each sql As String In Directory.GetFiles(schema, "*.sql")
            Using con As New SqliteConnection("Data Source=" & Path.Combine(last, Path.GetFileNameWithoutExtension(sql)))
                con.Open()
                Using cmd As New SqliteCommand(File.ReadAllText(sql), con)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Next
        Environment.CurrentDirectory = last
        Return last
    End Function
End Module
