Imports Mono.Data.Sqlite

''' <summary>
''' A fresh data folder per test: the thirteen data files made from the shipped schema
''' (001_Monitoring/src/schema/*.sql, copied next to the test assembly as schema/), and the folder
''' made the current directory, where the program and the service open them by relative name.
''' Also the data a test sets up or reads there: the mail server, the demo start, the readings' count.
''' </summary>
Public Module TestData
    Private last As String

    Public Function Fresh() As String
        If last IsNot Nothing AndAlso Directory.Exists(last) Then Directory.Delete(last, True)
        last = Neuer_Ordner("monitoring-tests")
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

    ''' <summary>A new empty folder in the temp folder, its name starting with the given word.</summary>
    Public Function Neuer_Ordner(name As String) As String
        Dim ordner As String = Path.Combine(Path.GetTempPath(), name & "-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ordner)
        Return ordner
    End Function

    ''' <summary>An SMTP sink stored as the program's mail server, admin@example.com its one global recipient.</summary>
    Public Function Mailserver() As SmtpSink
        Dim sink As New SmtpSink()
        Dim settings As New CL_DB_Settings
        settings.SMTP_Daten_auslesen()
        settings.SMTP_Daten_Update(settings.smtp_id, "127.0.0.1", "monitor@example.com", "", "", "", 0, sink.Port, 0)
        settings.To_Mail_Eintragen("admin@example.com")
        Return sink
    End Function

    ''' <summary>The number of readings in the Data table of the data file.</summary>
    Public Function Datenzeilen(datei As String) As Long
        Return CLng(Ausfuehren(datei, "SELECT COUNT(*) FROM Data"))
    End Function

    ''' <summary>Moves the first demo start in data1 by the given days (negative: into the past).</summary>
    Public Sub Demo_Start_verschieben(tage As Integer)
        Ausfuehren("data1", "UPDATE Demo SET Startdatum = datetime(Startdatum, @tage) WHERE ID = (SELECT MIN(ID) FROM Demo)", tage & " days")
    End Sub

    Private Function Ausfuehren(datei As String, sql As String, Optional tage As String = Nothing) As Object
        Using con As New SqliteConnection("Data Source=" & datei), cmd As New SqliteCommand(sql, con)
            If tage IsNot Nothing Then cmd.Parameters.AddWithValue("@tage", tage)
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Module
