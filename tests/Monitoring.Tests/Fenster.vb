Imports System.Reflection

''' <summary>
''' The program's default form instances (My.Forms), which its code uses as Form1, FR_Settings, …,
''' and the Friend controls on them.
''' </summary>
Public Module Fenster
    ''' <summary>The default instance of the form; neu replaces it with a fresh one first.</summary>
    Public Function Standard(name As String, Optional neu As Boolean = False) As Form
        Dim forms = GetType(Form1).Assembly.GetType("Monitoring.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        If neu Then forms.GetType().GetProperty(name).SetValue(forms, Nothing)
        Return forms.GetType().GetProperty(name).GetValue(forms)
    End Function

    Public Function Teil(form As Control, name As String) As Control
        Return form.Controls.Find(name, True).Single()
    End Function

    ''' <summary>Pumps the message loop until bedingung holds or the seconds are over.</summary>
    Public Function Warten(bedingung As Func(Of Boolean), sekunden As Double) As Boolean
        Dim ende As Date = Date.Now.AddSeconds(sekunden)
        Do Until bedingung() OrElse Date.Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return bedingung()
    End Function
End Module
