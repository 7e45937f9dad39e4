Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up the resources of Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Facebook_Chat_Desktop.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  The sound that plays when a message arrives.
        '''</summary>
        Friend ReadOnly Property Message() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Message")
            End Get
        End Property
    End Module
End Namespace
