' Stand-in for SAPI's SpVoice, which Form1 makes with CreateObject("sapi.spvoice"). There is no COM
' and no speech engine here: nothing is synthesised. The installed voices are the lines of
' voices.txt beside the program, and Speak writes the voice's description and the text to
' standard output.
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("SAPI.SpVoice")>
Public Class SpVoice
    Public Property Voice As SpObjectToken

    Public Function GetVoices() As List(Of SpObjectToken)
        Dim Archivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "voices.txt")
        Return File.ReadAllLines(Archivo).Where(Function(Linea) Linea.Trim() <> "").Select(Function(Linea) New SpObjectToken(Linea.Trim())).ToList()
    End Function

    ' Returns when the text has been "spoken", as SAPI's Speak without flags does.
    Public Sub Speak(Text As String)
        Dim Hablante = If(Voice, GetVoices()(0))
        Console.WriteLine(Hablante.GetDescription() & ": " & Text)
    End Sub
End Class
