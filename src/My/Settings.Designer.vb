Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.5.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\datos\DatosBelvivoPsic"& _ 
            "o.mdb")>  _
        Public ReadOnly Property DatosErgoConnectionString() As String
            Get
                Return CType(Me("DatosErgoConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\datos\DatosBelvivoPsic"& _ 
            "o.mdb")>  _
        Public Property DatosErgoConnectionStringUsuario() As String
            Get
                Return CType(Me("DatosErgoConnectionStringUsuario"),String)
            End Get
            Set
                Me("DatosErgoConnectionStringUsuario") = value
            End Set
        End Property
        
        Private Sub MySettings_PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles Me.PropertyChanged
            'Debemos cambiar esta propiedad para que en tiempo de ejecución cambie el valor del  '
            'setting de conexión a datos porque los cambios de configuración en tiempo de  '
            'ejecución se guardan para el usuario en una propiedad que por separado no cambia tan  '
            'dinámicamente   
            If e.PropertyName.Equals("DatosErgoConnectionStringUsuario") Then
                'La conexión a datos cambia'
                Me("DatosErgoConnectionString") = Me.DatosErgoConnectionStringUsuario
            End If
        End Sub
        
        Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            'Comprobamos si existe el archivo de la aplicación en el perfil de datos comunes del  '
            'sistema para poder coger la base de datos compartida por todos los usuarios, si no'
            'existe lo copiamos   
            Dim Pat As String = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "/Belvivo/datos/DatosBelvivoPsic" & _
             "o..mdb"
            Dim ConectionCheck As New System.Data.OleDb.OleDbConnection(My.Settings.DatosErgoConnectionStringUsuario)
            Dim PathDef As String = My.Computer.FileSystem.CurrentDirectory & "\datos\DatosBelvivoPsic" & _
             "o.mdb"
            'Si se trata de la primera conexión la cambiamos en el usuario'
            If ConectionCheck.DataSource.Contains("DataDirectory") Then
                ConectionCheck.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Pat & ""
                My.Settings.DatosErgoConnectionStringUsuario = ConectionCheck.ConnectionString
                My.Settings.Save()
                'Guardamos la configuración del usuario en la conexión'
                Me("DatosErgoConnectionString") = Me.DatosErgoConnectionStringUsuario
            End If
            If My.Computer.FileSystem.FileExists(Pat) Then
                'Guardamos la configuración del usuario en la conexión'
                Me("DatosErgoConnectionString") = Me.DatosErgoConnectionStringUsuario
            Else
                My.Computer.FileSystem.CopyFile(PathDef, Pat)
                'Guardamos la configuración general en el usuario'
                ConectionCheck.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Pat & ""
                My.Settings.DatosErgoConnectionStringUsuario = ConectionCheck.ConnectionString
                My.Settings.Save()
                'Guardamos la configuración del usuario en la conexión'
                Me("DatosErgoConnectionString") = Me.DatosErgoConnectionStringUsuario
            End If
        End Sub
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.AlroVik.My.MySettings
            Get
                Return Global.AlroVik.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
