' My.Resources: the program's own resources (My Project/Resources.resx).
Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("priveVik.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _48x48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_48x48"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
