'The project's resources. grad is a blank placeholder for the editor's missing background art,
'embedded as grad.png.
Namespace My.Resources

    Friend Module Resources

        Friend ReadOnly Property grad() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("WindowsApplication1.grad.png"))
            End Get
        End Property
    End Module
End Namespace
