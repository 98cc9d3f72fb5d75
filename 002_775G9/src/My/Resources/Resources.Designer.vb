Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("_775_G9.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property G9_con8() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("G9_con8"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property G9_con9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("G9_con9"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
