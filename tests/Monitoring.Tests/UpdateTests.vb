''' <summary>
''' Points the update page at a temporary folder through LORRITRA_UPDATE_URL, first with a manifest
''' listing only 0.0.1, which must leave the update button disabled, then with an added 99.0 entry
''' whose zip holds a marker file that clicking update must write beside the program assembly.
''' </summary>
Public Class UpdateTests

    <Fact>
    Public Sub Update_page_offers_only_a_newer_version_and_applies_its_package()
        Dim quelle As String = Neuer_Ordner("update")
        Dim programm As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        Dim marker As String = Path.Combine(programm, "update-marker.txt")
        Environment.SetEnvironmentVariable("LORRITRA_UPDATE_URL", New Uri(quelle).AbsoluteUri)
        Try
            ' Each manifest line holds a version, a tab and a package file name.
            File.WriteAllText(Path.Combine(quelle, "updates.txt"), "0.0.1" & vbTab & "alt.zip" & vbLf)
            Dim seite As Form = Standard("FR_Settings_Update", True)
            seite.Show()
            Assert.False(Warten(Function() Teil(seite, "bt_update").Enabled, 2))
            Assert.Equal("NEW VERSION: -", Teil(seite, "lb_new_version").Text)
            seite.Close()

            Using zip As New Ionic.Zip.ZipFile
                zip.AddEntry("update-marker.txt", "99.0")
                zip.Save(Path.Combine(quelle, "neu.zip"))
            End Using
            ' Appending keeps the 0.0.1 line, so the page must offer 99.0 even when it is not the
            ' first entry.
            File.AppendAllText(Path.Combine(quelle, "updates.txt"), "99.0" & vbTab & "neu.zip" & vbLf)
            seite = Standard("FR_Settings_Update", True)
            seite.Show()
            Assert.True(Warten(Function() Teil(seite, "bt_update").Enabled, 10))
            Assert.Equal("NEW VERSION: 99.0", Teil(seite, "lb_new_version").Text)
            Klick(seite, "bt_update")
            ' The marker's text shows the package contents reached the program folder.
            Assert.Equal("99.0", File.ReadAllText(marker))
            seite.Close()
        Finally
            ' Runs even when an assertion fails, so later tests find no update source or leftover
            ' marker.
            Environment.SetEnvironmentVariable("LORRITRA_UPDATE_URL", Nothing)
            File.Delete(marker)
            Directory.Delete(quelle, True)
        End Try
    End Sub
End Class
