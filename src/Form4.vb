''' <summary>
''' Holds the webcams that Form1 puts into DataGridView1. Form1 reads the first one's class GUID
''' from TextBox1 and its name from TextBox2. Form1 never shows this form, so the grid makes no
''' rows; the boxes are filled from the list itself.
''' </summary>
Public Class Form4

    Private Sub DataGridView1_DataSourceChanged(sender As Object, e As EventArgs) Handles DataGridView1.DataSourceChanged
        Dim devices As List(Of Device) = DataGridView1.DataSource
        If devices IsNot Nothing AndAlso devices.Count > 0 Then
            TextBox1.Text = devices(0).ClassGuid.ToString()
            TextBox2.Text = devices(0).Name
        Else
            TextBox1.Text = ""
            TextBox2.Text = ""
        End If
    End Sub
End Class
