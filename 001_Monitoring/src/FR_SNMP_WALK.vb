''' <summary>
''' Lets the user pick a value from a grid: double-clicking a row copies that row's first cell into
''' the tb_oid text box on FR_SNMP, and then the form closes.
''' </summary>
Public Class FR_SNMP_WALK

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub FR_SNMP_WALK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgv_walk.GridColor = Color.WhiteSmoke
    End Sub

    Private Sub dgv_walk_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_walk.CellContentClick

    End Sub

    Private Sub dgv_walk_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_walk.CellDoubleClick

        Dim index = 0
        Dim cellValue = ""

        ' The row-count guard avoids reading CurrentRow on an empty grid; the form still closes,
        ' leaving tb_oid unchanged.
        If dgv_walk.Rows.Count > 0 Then
            index = dgv_walk.CurrentRow.Index
            FR_SNMP.tb_oid.Text = dgv_walk.Item(0, index).Value
        End If
        Me.Close()
    End Sub
End Class
