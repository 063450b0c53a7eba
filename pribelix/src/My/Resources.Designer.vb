Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to the program's resources.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("pribelix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' The bundled database (Resources\stock.db, made from Resources\stock.sql).
        ''' </summary>
        Friend ReadOnly Property stock() As Byte()
            Get
                Return CType(ResourceManager.GetObject("stock"), Byte())
            End Get
        End Property
    End Module
End Namespace
