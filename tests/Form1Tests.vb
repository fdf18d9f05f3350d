Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Text_To_Voice
Imports Xunit

' Windows Forms and the console are shared by every test: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives a real Form1 on the test thread, with its spoken output read from the
''' redirected console, so the tests rely on running one at a time.
''' </summary>
Public Class Form1Tests

    ' Waits, pumping the form's messages, until the condition holds or ten seconds have passed.
    Private Shared Sub Espera(Condicion As Func(Of Boolean))
        ' The deadline is wall-clock time. If the condition never holds, the loop just ends and
        ' the caller's next assertion reports the failure instead of hanging.
        Dim Limite = Date.Now.AddSeconds(10)
        While Not Condicion() AndAlso Date.Now < Limite
            ' DoEvents lets queued messages and timer ticks run on this thread, so conditions that
            ' depend on the form's handlers can change while the loop waits.
            Application.DoEvents()
            ' A 20 ms pause between checks gives at most about 500 checks in the ten seconds.
            Thread.Sleep(20)
        End While
    End Sub

    ' Shows Form1 as the program does, with standard output (what the voice speaks) captured,
    ' and waits until the greeting has been read.
    Private Shared Function Muestra(Salida As StringWriter) As Form1
        ' Redirecting before the form exists means the greeting spoken at start-up already lands
        ' in Salida, because SpVoice.Speak writes to standard output.
        Console.SetOut(Salida)
        Dim Formulario As New Form1
        Formulario.Show()
        ' "Finalize Read" is taken as the end of reading. Waiting for it keeps later assertions
        ' from racing the greeting.
        Espera(Function() Formulario.Mensaje = "Finalize Read")
        Return Formulario
    End Function

    <Fact>
    Public Sub StatusLineCountsCharsAndWords()
        Using Formulario As New Form1
            ' Words on separate CR LF lines still count separately: "a b" and "c" give 3, and an
            ' empty string gives 0.
            Assert.Equal(3L, Formulario.TotalWordsCount("a b" & vbCrLf & "c"))
            Assert.Equal(0L, Formulario.TotalWordsCount(""))
            ' Without the third argument the match is case-sensitive, so only "hola" counts once.
            ' Passing False counts all three spellings.
            Assert.Equal(1L, Formulario.WordsCount("Hola hola HOLA", "hola"))
            Assert.Equal(3L, Formulario.WordsCount("Hola hola HOLA", "hola", False))
            Assert.False(Formulario.WordExist("Hola mundo", "MUNDO"))
            Assert.True(Formulario.WordExist("Hola mundo", "MUNDO", False))
            ' Setting Text is expected to rewrite Mensaje with 10 characters, the space included,
            ' and 2 words.
            Formulario.TextBox1.Text = "Hola mundo"
            Assert.Equal("Writing Number Chars: 10 Writing Number Words: 2", Formulario.Mensaje)
        End Using
    End Sub

    <Fact>
    Public Sub StartListsVoicesAndSpeaksTheGreeting()
        Dim Voces = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "voices.txt")
        ' The contents are kept so the Finally block can restore voices.txt even when an assertion
        ' fails.
        Dim Original = File.ReadAllText(Voces)
        Dim Salida As New StringWriter
        Using Formulario = Muestra(Salida)
            ' The list is expected in file order, one item per line. GetVoices drops blank lines,
            ' so a blank line in voices.txt would make this comparison fail.
            Assert.Equal(File.ReadAllLines(Voces), Formulario.ListadoVoces.Items.Cast(Of String)())
            Assert.Equal(0, Formulario.ListadoVoces.SelectedIndex)
            Assert.Equal("Voz de Prueba - Spanish (Spain)", Formulario.TextBox2.Text)
            Assert.StartsWith("Bienvenido ", Formulario.TextBox1.Text)
            Assert.Contains("Voz de Prueba - Spanish (Spain): Bienvenido ", Salida.ToString())
        End Using
        Try
            ' Putting the English voice first makes it the default selection, so the greeting is
            ' expected to switch from "Bienvenido" to "Welcome".
            File.WriteAllText(Voces, "Test Voice - English (United States)" & vbLf & "Voz de Prueba - Spanish (Spain)" & vbLf)
            ' Salida is reused, so Contains searches the first form's output as well as this
            ' one's.
            Using Formulario = Muestra(Salida)
                Assert.StartsWith("Welcome ", Formulario.TextBox1.Text)
                Assert.Contains("Test Voice - English (United States): Welcome ", Salida.ToString())
            End Using
        Finally
            File.WriteAllText(Voces, Original)
        End Try
    End Sub

    <Fact>
    Public Sub PlayTextReadsTheEditorWithTheChosenVoice()
        Dim Salida As New StringWriter
        Using Formulario = Muestra(Salida)
            Formulario.ListadoVoces.SelectedIndex = 1
            Formulario.TextBox1.Text = "Hola mundo"
            ' PerformClick runs the click handler at once. The wait then lets reading finish
            ' before the output is checked.
            Formulario.Button1.PerformClick()
            Espera(Function() Formulario.Mensaje = "Finalize Read")
            Assert.Contains("Test Voice - English (United States): Hola mundo", Salida.ToString())
            Assert.Equal("Finalize Read", Formulario.Mensaje)
        End Using
    End Sub

    <Fact>
    Public Sub ControlsLieInsideTheWindowAtTheFirstShow()
        Using Formulario = Muestra(New StringWriter)
            Dim Area = Formulario.ClientRectangle
            ' Rectangle.Contains needs the whole bounds inside the client area. The bounds text
            ' appears in any failure message.
            Assert.True(Area.Contains(Formulario.Button1.Bounds), Formulario.Button1.Bounds.ToString())
            Assert.True(Area.Contains(Formulario.TextBox3.Bounds), Formulario.TextBox3.Bounds.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub CopiarThenPegarRestoresTheEditorText()
        Using Formulario = Muestra(New StringWriter)
            Formulario.TextBox1.Text = "Texto copiado"
            Formulario.CopiarToolStripMenuItem.PerformClick()
            Formulario.TextBox1.Text = "otro"
            ' Pasting must bring back the copied text, not keep "otro".
            Formulario.MenuPegar.PerformClick()
            Assert.Equal("Texto copiado", Formulario.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheVersionAndAceptarClosesIt()
        Dim Version As String = Nothing
        Dim Caja As AboutBox1 = Nothing
        Using Formulario = Muestra(New StringWriter)
            ' While the box is shown modally, the form's timer reads it and presses Aceptar.
            Dim Pulsa As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler Pulsa.Tick, Sub()
                                       Caja = Application.OpenForms.OfType(Of AboutBox1)().FirstOrDefault()
                                       ' Ticks that fire before the box opens return early and
                                       ' wait for the next 200 ms tick.
                                       If Caja Is Nothing Then Return
                                       Pulsa.Stop()
                                       Version = Caja.LabelVersion.Text
                                       Caja.BotonAceptar.PerformClick()
                                   End Sub
            Pulsa.Start()
            ' The click blocks until the modal box closes, so Version and Caja are set by the time
            ' it returns.
            Formulario.MenuAcercaDeTextToVoiceItem.PerformClick()
            Assert.Equal("Versión 1.0.0", Version)
            Assert.False(Caja.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SavedFilesReadBackExactly()
        Using Formulario As New Form1
            Dim Archivo = Path.Combine(Path.GetTempPath(), "TextToVoiceTest.txt")
            Assert.True(Formulario.FileWriteData(Archivo, "Hola Aquí ñandú end"))
            Assert.Equal("Hola Aquí ñandú end", Formulario.FileReadData(Archivo))
            ' Writing a shorter text over a longer one checks that no tail of the earlier text
            ' survives.
            Assert.True(Formulario.FileWriteData(Archivo, "short"))
            Assert.Equal("short", Formulario.FileReadData(Archivo))
            Dim Largo = New String("x"c, 120000) & "fin"
            Assert.True(Formulario.FileWriteData(Archivo, Largo))
            Assert.Equal(Largo, Formulario.FileReadData(Archivo))
            File.Delete(Archivo)
            ' Reading a file that does not exist is expected to give Nothing rather than throw.
            Assert.Null(Formulario.FileReadData(Archivo))
            ' Writing into a folder that does not exist is expected to give False rather than
            ' throw.
            Assert.False(Formulario.FileWriteData(Path.Combine(Path.GetTempPath(), "NoSuchFolder", "a.txt"), "x"))
            ' Guardar into that folder through the menu: the Save dialog is accepted, and the status line tells.
            Dim Acepta As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler Acepta.Tick, Sub()
                                        Acepta.Stop()
                                        Application.OpenForms.Cast(Of Form)().Last().AcceptButton.PerformClick()
                                    End Sub
            Acepta.Start()
            Formulario.DialogoGuardar.FileName = Path.Combine(Path.GetTempPath(), "NoSuchFolder", "a.txt")
            ' The chosen path lies in that missing folder, so the save fails and the status line
            ' is expected to say so.
            Formulario.MenuGuardar.PerformClick()
            Assert.Equal("File Not Saved", Formulario.Mensaje)
        End Using
    End Sub
End Class
