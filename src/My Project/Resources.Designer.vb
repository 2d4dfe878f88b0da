Namespace My.Resources

    ''' <summary>
    ''' The project's resources from My Project/Resources.resx: the alarm sound and the Windows 10
    ''' Mode picture.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Secure_Webcam.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property alarm() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("alarm")
            End Get
        End Property

        Friend ReadOnly Property Start() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Start"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
