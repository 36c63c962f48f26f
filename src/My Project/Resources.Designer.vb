Namespace My.Resources

    ''' <summary>
    ''' The program's own resources: the calculator font that Form1_Load writes beside the program.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("CasiosCours.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FXI3_TT() As Byte()
            Get
                Return CType(ResourceManager.GetObject("FXI3_TT"), Byte())
            End Get
        End Property
    End Module
End Namespace
