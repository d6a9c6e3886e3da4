Namespace My.Resources

    ' The images of My Project/Resources.resx, as the forms' designers read them.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SubDirectoryCleanUp.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property About() As Bitmap
            Get
                Return ResourceManager.GetObject("About")
            End Get
        End Property

        Friend ReadOnly Property Clear() As Bitmap
            Get
                Return ResourceManager.GetObject("Clear")
            End Get
        End Property

        Friend ReadOnly Property Close_() As Bitmap
            Get
                Return ResourceManager.GetObject("Close_")
            End Get
        End Property

        Friend ReadOnly Property copy() As Bitmap
            Get
                Return ResourceManager.GetObject("copy")
            End Get
        End Property

        Friend ReadOnly Property Exit_() As Bitmap
            Get
                Return ResourceManager.GetObject("Exit_")
            End Get
        End Property

        Friend ReadOnly Property Settings_() As Bitmap
            Get
                Return ResourceManager.GetObject("Settings_")
            End Get
        End Property

        Friend ReadOnly Property Web() As Bitmap
            Get
                Return ResourceManager.GetObject("Web")
            End Get
        End Property

        Friend ReadOnly Property Yes() As Bitmap
            Get
                Return ResourceManager.GetObject("Yes")
            End Get
        End Property

    End Module

End Namespace
