<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuSuperior = New System.Windows.Forms.MenuStrip()
        Me.MenuArchivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuGuardar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuGuardarComo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuLeerTexto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPortaPapeles = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPegar = New System.Windows.Forms.ToolStripMenuItem()
        Me.DialogoAbrir = New System.Windows.Forms.OpenFileDialog()
        Me.DialogoGuardar = New System.Windows.Forms.SaveFileDialog()
        Me.ListadoVoces = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TiempoMensaje = New System.Windows.Forms.Timer(Me.components)
        Me.MenuAyudaItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAcercaDeTextToVoiceItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSuperior.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 27)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(613, 252)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Bienvenido a Text To Voice de Pelleno Software"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.BtnPlay48px
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(551, 334)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 72)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Play Text"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MenuSuperior
        '
        Me.MenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuArchivo, Me.MenuPortaPapeles, Me.MenuAyudaItem})
        Me.MenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.MenuSuperior.Name = "MenuSuperior"
        Me.MenuSuperior.Size = New System.Drawing.Size(630, 24)
        Me.MenuSuperior.TabIndex = 2
        Me.MenuSuperior.Text = "MenuStrip1"
        '
        'MenuArchivo
        '
        Me.MenuArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAbrir, Me.ToolStripMenuItem1, Me.MenuGuardar, Me.MenuGuardarComo, Me.ToolStripMenuItem2, Me.MenuLeerTexto, Me.ToolStripMenuItem3})
        Me.MenuArchivo.Name = "MenuArchivo"
        Me.MenuArchivo.Size = New System.Drawing.Size(60, 20)
        Me.MenuArchivo.Text = "Archivo"
        '
        'MenuAbrir
        '
        Me.MenuAbrir.Name = "MenuAbrir"
        Me.MenuAbrir.Size = New System.Drawing.Size(171, 22)
        Me.MenuAbrir.Text = "Abrir"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(168, 6)
        '
        'MenuGuardar
        '
        Me.MenuGuardar.Name = "MenuGuardar"
        Me.MenuGuardar.Size = New System.Drawing.Size(171, 22)
        Me.MenuGuardar.Text = "Guardar"
        '
        'MenuGuardarComo
        '
        Me.MenuGuardarComo.Name = "MenuGuardarComo"
        Me.MenuGuardarComo.Size = New System.Drawing.Size(171, 22)
        Me.MenuGuardarComo.Text = "Guardar como...."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(168, 6)
        '
        'MenuLeerTexto
        '
        Me.MenuLeerTexto.Name = "MenuLeerTexto"
        Me.MenuLeerTexto.Size = New System.Drawing.Size(171, 22)
        Me.MenuLeerTexto.Text = "Leer Texto con Voz"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(168, 6)
        '
        'MenuPortaPapeles
        '
        Me.MenuPortaPapeles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarToolStripMenuItem, Me.ToolStripMenuItem4, Me.MenuPegar})
        Me.MenuPortaPapeles.Name = "MenuPortaPapeles"
        Me.MenuPortaPapeles.Size = New System.Drawing.Size(90, 20)
        Me.MenuPortaPapeles.Text = "Porta Papeles"
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.CopiarToolStripMenuItem.Text = "Copiar"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(106, 6)
        '
        'MenuPegar
        '
        Me.MenuPegar.Name = "MenuPegar"
        Me.MenuPegar.Size = New System.Drawing.Size(109, 22)
        Me.MenuPegar.Text = "Pegar"
        '
        'DialogoAbrir
        '
        Me.DialogoAbrir.FileName = "OpenFileDialog1"
        '
        'ListadoVoces
        '
        Me.ListadoVoces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListadoVoces.FormattingEnabled = True
        Me.ListadoVoces.Location = New System.Drawing.Point(350, 359)
        Me.ListadoVoces.Name = "ListadoVoces"
        Me.ListadoVoces.Size = New System.Drawing.Size(195, 21)
        Me.ListadoVoces.TabIndex = 3
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(350, 386)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(194, 20)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(5, 412)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(619, 20)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TiempoMensaje
        '
        Me.TiempoMensaje.Interval = 1000
        '
        'MenuAyudaItem
        '
        Me.MenuAyudaItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAcercaDeTextToVoiceItem})
        Me.MenuAyudaItem.Name = "MenuAyudaItem"
        Me.MenuAyudaItem.Size = New System.Drawing.Size(53, 20)
        Me.MenuAyudaItem.Text = "Ayuda"
        '
        'MenuAcercaDeTextToVoiceItem
        '
        Me.MenuAcercaDeTextToVoiceItem.Name = "MenuAcercaDeTextToVoiceItem"
        Me.MenuAcercaDeTextToVoiceItem.Size = New System.Drawing.Size(196, 22)
        Me.MenuAcercaDeTextToVoiceItem.Text = "Acerca de Text To Voice"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 434)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ListadoVoces)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuSuperior)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuSuperior
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Text To Voice"
        Me.MenuSuperior.ResumeLayout(False)
        Me.MenuSuperior.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuSuperior As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuArchivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAbrir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuGuardar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGuardarComo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLeerTexto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DialogoAbrir As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DialogoGuardar As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuPortaPapeles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuPegar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoVoces As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TiempoMensaje As System.Windows.Forms.Timer
    Friend WithEvents MenuAyudaItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAcercaDeTextToVoiceItem As System.Windows.Forms.ToolStripMenuItem

End Class
