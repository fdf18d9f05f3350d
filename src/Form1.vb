' A Windows Forms editor that reads typed or opened text aloud through the late-bound SAPI
' "sapi.spvoice" COM object. The handlers copy the editor text and the chosen voice description
' into the shared fields with ActualizaDatos, and only then start a background thread that speaks
' TextoALeer. Status strings go into Mensaje from the handlers and the reading thread. A
' one-second timer copies Mensaje into the status box, and after idle ticks it replaces the
' message with live counts. Files are saved and opened with Visual Basic file-number I/O in Binary
' mode.
Imports System.Threading

Public Class Form1
    ''' <summary>
    ''' The reading thread speaks this text, so ActualizaDatos must fill it before the thread
    ''' starts.
    ''' </summary>
    Public TextoALeer As String = Nothing
    ''' <summary>
    ''' Voice description taken from TextBox2; an empty value compares equal to Nothing in Visual
    ''' Basic, so the default voice is kept.
    ''' </summary>
    Public Procedencia As String = Nothing
    ''' <summary>
    ''' Status text shared by the handlers, the reading thread and the timer; only
    ''' TiempoMensaje_Tick writes it into TextBox3.
    ''' </summary>
    Public Mensaje As String = Nothing

    ''' <summary>
    ''' With errors resumed, a failure leaves the default return value Nothing.
    ''' </summary>
    Public Function UserName() As String
        On Error Resume Next
        UserName = Environment.UserName
    End Function

    ''' <summary>
    ''' Reads controls, so it runs directly from UI handlers and through Invoke from the reading
    ''' thread.
    ''' </summary>
    Public Sub ActualizaDatos()
        On Error Resume Next
        TextoALeer = TextBox1.Text
        Procedencia = TextBox2.Text
        If Len(TextoALeer) > 0 Then
            ' For "hello world" this gives 11 chars and 2 words (one space plus one).
            Mensaje = "Reading Number Chars: " & Len(TextoALeer) & Space(1) & "Reading Number Words: " & TotalWordsCount(TextoALeer)
        Else
            Mensaje = Nothing
        End If
    End Sub

    Public Sub CierraDatos()
        On Error Resume Next
        ' Called from the reading thread: Mensaje is set on the form's thread, as the timer reads it.
        Invoke(Sub() Mensaje = "Finalize Read")
    End Sub

    ''' <summary>
    ''' Thread entry point: CierraDatos runs only after Speak returns, which puts "Finalize Read"
    ''' into Mensaje.
    ''' </summary>
    Public Sub LeamosElTexto()
        TextToVoice(TextoALeer)
        CierraDatos()
    End Sub

    ''' <summary>
    ''' A new SpVoice is created on every call; if no installed voice matches Procedencia, its
    ''' default voice speaks.
    ''' </summary>
    Public Sub TextToVoice(ByVal TextForVoice As String)
        On Error Resume Next
        Dim VozSalida As Object
        VozSalida = CreateObject("sapi.spvoice")
        If Procedencia <> Nothing Then
            ' This runs on the reading thread: the text boxes are read on the form's thread.
            Invoke(New MethodInvoker(AddressOf ActualizaDatos))
            ' Comparison ignores case; if several descriptions match, the last one wins.
            For Each Voz In VozSalida.GetVoices
                If LCase(Procedencia) = LCase(Voz.GetDescription) Then
                    VozSalida.Voice = Voz
                End If
            Next
        End If
        VozSalida.Speak(TextForVoice)
    End Sub

    Public Function FileWriteData(ByVal FilePath As String, ByVal FileData As String) As Boolean
        On Error Resume Next
        Dim FileNumber As Integer
        FileWriteData = False
        ' FreeFile picks an unused number, and the same number is reused because the first open is
        ' closed before the second.
        FileNumber = FreeFile()
        ' Output mode empties an existing file, which Binary mode alone does not.
        FileOpen(FileNumber, FilePath, OpenMode.Output)
        FileClose(FileNumber)
        FileOpen(FileNumber, FilePath, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        FilePut(FileNumber, FileData)
        ' FileClose without arguments closes every file opened with FileOpen, not only this
        ' number.
        FileClose()
        ' Err is checked only here, so an error in any earlier step makes the result False.
        If Err.Number = Nothing Then FileWriteData = True
    End Function

    ''' <summary>
    ''' Returns Nothing when the file cannot be opened, otherwise the whole content. FileGet fills
    ''' as many characters as the Space buffer holds.
    ''' </summary>
    Public Function FileReadData(ByVal FilePath As String) As String
        On Error Resume Next
        Dim FileNumber As Integer
        Dim i As Long
        Dim FileLength As Long
        Dim TempFileData As String = Nothing
        Dim FileData As String = Nothing
        FileReadData = Nothing
        FileNumber = FreeFile()
        FileOpen(FileNumber, FilePath, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
        If Err.Number = Nothing Then 'Lea los Datos si solamente hay un Proceso de Lectura.
            FileData = Nothing
            FileLength = LOF(FileNumber)
            If FileLength > 50000 Then 'In case the File to Read is Large
                ' For 120000 bytes: i=1 and i=50001 read 50000 each, then i=100001 leaves 19999 <
                ' 50000 and reads the last 20000.
                For i = 1 To FileLength Step 50000
                    ' At exactly 100000 bytes the second pass has 49999 < 50000 and reads
                    ' Space(50000), so nothing is read twice.
                    If (FileLength - i) < 50000 Then 'Is possible No Need Check if File Position is Greater Than FileLength Variable.
                        TempFileData = Space((FileLength - i + 1))
                        FileGet(FileNumber, TempFileData)
                        FileData = FileData & TempFileData
                        Exit For
                    End If
                    TempFileData = Space(50000)
                    FileGet(FileNumber, TempFileData)
                    FileData = FileData & TempFileData
                Next
            Else
                ' An empty file gives Space(0), so the result is an empty string rather than
                ' Nothing.
                TempFileData = Space(FileLength)
                FileGet(FileNumber, TempFileData)
                FileData = TempFileData
            End If
            FileReadData = FileData
        End If
        FileClose()
    End Function

    ''' <summary>
    ''' Counts non-overlapping matches by how much Replace shortens the text, divided by the pattern
    ''' length. For example, "a b c" with " " gives (5-3)/1 = 2.
    ''' </summary>
    Public Function WordsCount(ByVal TextString As String, Optional ByVal WordString As String = Nothing, Optional ByVal EqualWord As Boolean = True) As Long
        On Error Resume Next
        WordsCount = 0
        ' Visual Basic treats Nothing and "" as equal here, so two empty inputs count as 1.
        If TextString = WordString Then
            WordsCount = 1
        Else
            If TextString = Nothing Then
            Else
                If WordString = Nothing Then
                Else
                    ' EqualWord True keeps Replace's case-sensitive comparison; False lowercases
                    ' both strings first.
                    If EqualWord Then
                        If Len(TextString) = Len(Replace(TextString, WordString, Nothing)) Then
                            'Graph "WordsCount" Counter Case Sensitive (Example "WordString" vs "wordstring")
                        Else
                            WordsCount = ((Len(TextString) - Len(Replace(TextString, WordString, Nothing))) / Len(WordString))
                        End If
                    Else
                        TextString = LCase(TextString)
                        WordString = LCase(WordString)
                        If Len(TextString) = Len(Replace(TextString, WordString, Nothing)) Then
                            'Graph "WordsCount" Counter is Equal in Upper or Lower Strings
                        Else
                            WordsCount = ((Len(TextString) - Len(Replace(TextString, WordString, Nothing))) / Len(WordString))
                        End If
                    End If
                End If
            End If
        End If
    End Function

    Public Function WordExist(ByVal TextString As String, ByVal WordString As String, Optional ByVal EqualWord As Boolean = True) As Boolean
        WordExist = False
        If WordsCount(TextString, WordString, EqualWord) > 0 Then WordExist = True
    End Function

    ''' <summary>
    ''' Words are spaces plus carriage returns plus one. For example, "Hi there" &amp; vbCrLf &amp;
    ''' "you" gives 1+1+1 = 3, and each extra space adds a word.
    ''' </summary>
    Public Function TotalWordsCount(ByVal TextString As String) As Long
        TotalWordsCount = 0
        If TextString <> Nothing Then
            TotalWordsCount = WordsCount(TextString, Space(1)) + WordsCount(TextString, vbCr) + 1
        Else
            TotalWordsCount = 0
        End If
    End Function

    ''' <summary>
    ''' Fills the voice list, mirrors the first voice into TextBox2, starts the status timer, then
    ''' speaks a greeting on a thread.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Text To Voice " & Application.ProductVersion
        On Error Resume Next
        Dim VozSalida As Object
        VozSalida = CreateObject("sapi.spvoice")
        ListadoVoces.Items.Clear()
        For Each Voz In VozSalida.GetVoices
            ListadoVoces.Items.Add(Voz.GetDescription)
        Next
        ListadoVoces.Text = ListadoVoces.Items(0)
        ListadoVoces_SelectedIndexChanged(Nothing, Nothing)
        Application.DoEvents()
        TiempoMensaje.Interval = 1000
        TiempoMensaje.Enabled = True
        TiempoMensaje.Start()
        ' The greeting language follows the first voice's description suffix.
        If Strings.Right(ListadoVoces.Text, 7) = "(Spain)" Or Strings.Right(ListadoVoces.Text, 9) = "(Español)" Then
            TextBox1.Text = "Bienvenido " & UserName() & "." & vbCrLf & "Soy Tu Asistente de Voz Personal." & vbCrLf & "Escribe Aquí el Texto Que Quieres Que Lea."
        Else
            TextBox1.Text = "Welcome " & UserName() & "." & vbCrLf & "I Am Your Personal Voice Assistant." & vbCrLf & "Write Here The Text You Want Me To Read."
        End If
        'Multi Threading
        Dim Hilo = New Thread(AddressOf LeamosElTexto)
        ' This overwrites the "Writing" message set by TextChanged with the "Reading" counts, and
        ' fills TextoALeer before the thread reads it.
        ActualizaDatos()
        Hilo.Start()
        ' The form's autoscaling has moved the controls once more since the first Resize.
        Form1_Resize(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Lays controls out from the client size: the status box at the bottom, Button1 at the right
    ''' above it, and the voice list to its left. With x=400 and Button1.Width=75, Button1.Left is
    ''' 320, the list is 305 wide and sits at Left 5.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Esta rutina cambia la ubicación de los objetos no visibles cuando el formulario se cambia de tamaño para que
        ' no salgan fuera del área visible.
        On Error Resume Next
        Dim x As Integer, y As Integer
        x = Me.ClientSize.Width
        y = Me.ClientSize.Height
        Button1.Left = x - (Button1.Width + 5)
        Button1.Top = y - (Button1.Height + TextBox3.Height + 20)
        ListadoVoces.Top = Button1.Top
        ListadoVoces.Width = x - (Button1.Width + 20)
        ListadoVoces.Left = Button1.Left - (ListadoVoces.Width + 10)
        TextBox1.Left = 5
        TextBox1.Top = MenuSuperior.Top + MenuSuperior.Height + 5
        TextBox1.Width = x - 10
        TextBox1.Height = Button1.Top - (MenuSuperior.Top + MenuSuperior.Height + 10)
        TextBox2.Top = ListadoVoces.Top + ListadoVoces.Height + 5
        TextBox2.Left = ListadoVoces.Left
        TextBox2.Width = ListadoVoces.Width
        TextBox3.Top = y - (TextBox3.Height + 5)
        TextBox3.Left = 5
        TextBox3.Width = x - 10
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Same sequence as MenuLeerTexto and Form_Load: fields first, then a new reading thread.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim Hilo = New Thread(AddressOf LeamosElTexto)
        ActualizaDatos()
        Hilo.Start()
    End Sub

    Private Sub MenuLeerTexto_Click(sender As Object, e As EventArgs) Handles MenuLeerTexto.Click
        On Error Resume Next
        Dim Hilo = New Thread(AddressOf LeamosElTexto)
        ActualizaDatos()
        Hilo.Start()
    End Sub

    Private Sub MenuGuardarComo_Click(sender As Object, e As EventArgs) Handles MenuGuardarComo.Click
        On Error Resume Next
        DialogoGuardar.Filter = "Archivo de Texto(.txt)|*.txt"
        If DialogoGuardar.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The extension check ignores case, so "notas.TXT" is kept and "notas" becomes
            ' "notas.txt".
            If LCase(Strings.Right(DialogoGuardar.FileName, 4)) = ".txt" Then
                If Not FileWriteData(DialogoGuardar.FileName, TextBox1.Text) Then Mensaje = "File Not Saved"
            Else
                If Not FileWriteData((DialogoGuardar.FileName & ".txt"), TextBox1.Text) Then Mensaje = "File Not Saved"
            End If
        End If
    End Sub

    Private Sub MenuAbrir_Click(sender As Object, e As EventArgs) Handles MenuAbrir.Click
        On Error Resume Next
        DialogoAbrir.Filter = "Archivo de Texto(.txt)|*.txt"
        DialogoAbrir.Multiselect = False
        If DialogoAbrir.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim TextoAbierto As String = FileReadData(DialogoAbrir.FileName)
            ' FileReadData gives Nothing when the file cannot be opened: the editor keeps its text.
            If TextoAbierto Is Nothing Then Mensaje = "File Not Opened" Else TextBox1.Text = TextoAbierto
        End If
    End Sub

    ''' <summary>
    ''' Saving always goes through the Save As dialog; no current file path is kept.
    ''' </summary>
    Private Sub MenuGuardar_Click(sender As Object, e As EventArgs) Handles MenuGuardar.Click
        MenuGuardarComo_Click(sender, e)
    End Sub

    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem.Click
        On Error Resume Next
        Clipboard.SetText(TextBox1.Text)
    End Sub

    Private Sub MenuPegar_Click(sender As Object, e As EventArgs) Handles MenuPegar.Click
        On Error Resume Next
        Dim TemporalText As String = Nothing
        If Clipboard.ContainsText Then TemporalText = Clipboard.GetText
        ' Empty clipboard text leaves the editor unchanged.
        If TemporalText <> Nothing Then TextBox1.Text = TemporalText
    End Sub

    Private Sub ListadoVoces_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListadoVoces.SelectedIndexChanged
        On Error Resume Next
        ' TextBox2 is what ActualizaDatos copies into Procedencia, so a typed description there
        ' also selects the voice.
        TextBox2.Text = ListadoVoces.Text
    End Sub

    ''' <summary>
    ''' The first tick after a change shows Mensaje. "Finalize Read" stays until the counter passes
    ''' 5, about six more seconds, and is then cleared. A cleared message waits the same way before
    ''' becoming live counts. ContadorTick is static and shared by both waits.
    ''' </summary>
    Private Sub TiempoMensaje_Tick(sender As Object, e As EventArgs) Handles TiempoMensaje.Tick
        On Error Resume Next
        Static ContadorTick As Integer
        If TextBox3.Text <> Mensaje Then
            TextBox3.Text = Mensaje
        Else
            If Mensaje = "Finalize Read" Then
                If ContadorTick >= 5 Then
                    ContadorTick = 0
                    Mensaje = Nothing
                Else
                    ContadorTick += 1
                End If
            Else
                If Mensaje = Nothing Then
                    If ContadorTick >= 5 Then
                        ContadorTick = 0
                        Mensaje = "Actually Number Chars: " & Len(TextBox1.Text) & Space(1) & "Actually Number Words: " & TotalWordsCount(TextBox1.Text)
                    Else
                        ContadorTick += 1
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every edit replaces Mensaje, and the timer shows it on its next tick.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        Mensaje = "Writing Number Chars: " & Len(TextBox1.Text) & Space(1) & "Writing Number Words: " & TotalWordsCount(TextBox1.Text)
    End Sub

    Private Sub MenuAcercaDeTextToVoiceItem_Click(sender As Object, e As EventArgs) Handles MenuAcercaDeTextToVoiceItem.Click
        On Error Resume Next
        ' Shown modally; Close and Dispose run after the box is dismissed.
        Dim AcercaDeProgramaFW As New AboutBox1
        AcercaDeProgramaFW.ShowDialog()
        AcercaDeProgramaFW.Close()
        AcercaDeProgramaFW.Dispose()
    End Sub
End Class
