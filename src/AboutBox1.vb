''' <summary>
''' Shows the application's product version when the about box loads, and closes the box when
''' Aceptar is clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelVersion.Text = "Versión " & Application.ProductVersion
    End Sub

    Private Sub BotonAceptar_Click(sender As Object, e As EventArgs) Handles BotonAceptar.Click
        Me.Close()
    End Sub
End Class
