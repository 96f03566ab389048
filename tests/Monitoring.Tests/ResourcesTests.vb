Imports System.ComponentModel
Imports System.Resources

Public Class ResourcesTests
    ' The build embeds the .resx files through Mono's resgen; each form finds its icon, the pictures their bitmaps.
    <Fact>
    Public Sub Forms_and_pictures_find_their_resources()
        Dim asm = GetType(Form1).Assembly
        ' Every other manifest resource is taken to be a form's embedded resx, named after its
        ' type.
        For Each n In asm.GetManifestResourceNames().Where(Function(x) x <> "Monitoring.Resources.resources")
            ' Stripping ".resources" gives the type name; throwOnError makes any resource without
            ' a matching type fail the test.
            Dim t = asm.GetType(n.Substring(0, n.Length - ".resources".Length), True)
            ' FR_Settings_Update is checked through its upc.publicKey string instead of an icon.
            If t Is GetType(FR_Settings_Update) Then
                Assert.Equal("", New ComponentResourceManager(t).GetString("upc.publicKey"))
            Else
                Assert.IsType(Of Icon)(New ComponentResourceManager(t).GetObject("$this.Icon"))
            End If
        Next
        ' The pictures are looked up by name in the project-wide resources and must load as
        ' bitmaps.
        Dim pictures As New ResourceManager("Monitoring.Resources", asm)
        For Each n In {"Server Iconxxxhdpi", "service", "SMART", "SNMP", "windows-backup", "windows-backup3"}
            Assert.IsType(Of Bitmap)(pictures.GetObject(n))
        Next
    End Sub
End Class
