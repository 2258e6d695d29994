Namespace My.Resources
    Friend Module Resources
        ''' <summary>
        ''' Decodes the embedded PNG from the manifest stream on every access, so each call returns
        ''' a new Bitmap.
        ''' </summary>
        Friend ReadOnly Property background2() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("Vista_Flip_3D_Activator.background2.png"))
            End Get
        End Property
    End Module
End Namespace
