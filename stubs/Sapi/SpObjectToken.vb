' Stand-in for an installed SAPI voice, one line of voices.txt: see SpVoice.vb.
Public Class SpObjectToken
    Private ReadOnly Descripcion As String

    Public Sub New(Descripcion As String)
        Me.Descripcion = Descripcion
    End Sub

    Public Function GetDescription() As String
        Return Descripcion
    End Function
End Class
