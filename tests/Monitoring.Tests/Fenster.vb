Imports System.Reflection

''' <summary>
''' The program's default form instances (My.Forms), which its code uses as Form1, FR_Settings, …,
''' the Friend controls on them, and what a user does with them.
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

    ''' <summary>
    ''' The program's start: a new default Form1 is shown, so Form1_Load builds the sensor grid (it asks the
    ''' TestHost for the program's service); the collection timer is stopped.
    ''' </summary>
    Public Function Hauptfenster() As Form1
        Dim main As Form1 = Standard("Form1", True)
        main.Show()
        main.Timer_All.Stop()
        Return main
    End Function

    ''' <summary>The row of the default main window's sensor grid with this ID: type prefix and sensor ID, e.g. "ping1".</summary>
    Public Function Sensorzeile(id As String) As DataGridViewRow
        Return CType(Teil(Standard("Form1"), "dgv_sensor"), DataGridView).Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = id)
    End Function

    ''' <summary>Each row's cells of the given columns as text joined by spaces, in the grid's order.</summary>
    Public Function Zeilen(grid As DataGridView, ParamArray spalten As Integer()) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", spalten.Select(Function(s) CStr(r.Cells(s).Value)))).ToArray()
    End Function

    ''' <summary>The points of the first curve of the form's chart GunaChart1.</summary>
    Public Function Kurve(form As Control) As Guna.Charts.WinForms.LPointCollection
        Return CType(CType(Teil(form, "GunaChart1"), Guna.Charts.WinForms.GunaChart).Datasets(0), Guna.Charts.WinForms.GunaSplineDataset).DataPoints
    End Function

    ''' <summary>
    ''' Clicks the button; meanwhile a timer in the message loop answers the program's message boxes
    ''' (Yes where asked) and keeps their texts.
    ''' </summary>
    Public Function Klick(form As Control, knopf As String) As List(Of String)
        Dim texte As New List(Of String)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    If box Is Nothing Then Return
                    texte.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                    If texte.Last().EndsWith("?") Then box.GetType().GetMethod("YesClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {box, EventArgs.Empty}) Else box.Close()
                End Sub
            timer.Start()
            CType(Teil(form, knopf), Button).PerformClick()
        End Using
        Return texte
    End Function

    ''' <summary>A double-click on the cell's text: the grid raises both its events, as WinForms does.</summary>
    Public Sub Doppelklick(zelle As DataGridViewCell)
        zelle.DataGridView.CurrentCell = zelle
        For Each ereignis In {"OnCellDoubleClick", "OnCellContentDoubleClick"}
            GetType(DataGridView).GetMethod(ereignis, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(zelle.DataGridView, {New DataGridViewCellEventArgs(zelle.ColumnIndex, zelle.RowIndex)})
        Next
    End Sub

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
