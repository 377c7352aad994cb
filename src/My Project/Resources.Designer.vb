Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("callaVik.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property wbglow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wbglow"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wbbackglow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wbbackglow"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
