Namespace My.Resources

    ''' <summary>
    ''' The project's resources, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As New Global.System.Resources.ResourceManager("Spektral_V1.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property icon() As Global.System.Drawing.Icon
            Get
                Return CType(resourceMan.GetObject("icon"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
