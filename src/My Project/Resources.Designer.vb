Namespace My.Resources

    ''' <summary>
    ''' Obrazy przycisków z Resources.resx; obraz, którego tam nie ma, daje Nothing (pusty przycisk).
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("JK_Zalaczniki.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ZAPISZ_OK() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZAPISZ_OK"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZAMKNIJ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZAMKNIJ"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
