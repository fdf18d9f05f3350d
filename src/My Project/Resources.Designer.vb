Namespace My.Resources

    'Recursos de la aplicación: la imagen del botón Play Text (Resources.resx).
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Text_To_Voice.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BtnPlay48px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnPlay48px"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
