Namespace My

    ''' <summary>
    ''' The user's settings. templink is the folder under which the board keeps its pages.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Mono writes a setting that still holds its default as empty, so the settings are
            ' saved only once one of them was set.
            If My.Application.SaveMySettingsOnExit AndAlso My.Settings.PropertyValues.Cast(Of Global.System.Configuration.SettingsPropertyValue)().Any(Function(v) v.IsDirty) Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("/tmp")> _
        Public Property templink() As String
            Get
                Return CType(Me("templink"), String)
            End Get
            Set(ByVal value As String)
                Me("templink") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.teb.My.MySettings
            Get
                Return Global.teb.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
