Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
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
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svPassFlg() As Boolean
            Get
                Return CType(Me("svPassFlg"),Boolean)
            End Get
            Set
                Me("svPassFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svWallChengFlg() As Boolean
            Get
                Return CType(Me("svWallChengFlg"),Boolean)
            End Get
            Set
                Me("svWallChengFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svRecentFlg() As Boolean
            Get
                Return CType(Me("svRecentFlg"),Boolean)
            End Get
            Set
                Me("svRecentFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svGomiFlg() As Boolean
            Get
                Return CType(Me("svGomiFlg"),Boolean)
            End Get
            Set
                Me("svGomiFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svMiutFlg() As Boolean
            Get
                Return CType(Me("svMiutFlg"),Boolean)
            End Get
            Set
                Me("svMiutFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svJogaiFlg() As Boolean
            Get
                Return CType(Me("svJogaiFlg"),Boolean)
            End Get
            Set
                Me("svJogaiFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svKyouseiFlg() As Boolean
            Get
                Return CType(Me("svKyouseiFlg"),Boolean)
            End Get
            Set
                Me("svKyouseiFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("MS UI Gothic, 18pt")>  _
        Public Property svClokFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("svClokFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("svClokFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ControlText")>  _
        Public Property svClokColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("svClokColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("svClokColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property svClosePos() As Global.System.Drawing.Point
            Get
                Return CType(Me("svClosePos"),Global.System.Drawing.Point)
            End Get
            Set
                Me("svClosePos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard")>  _
        Public Property svClokfontStyle() As Global.System.Windows.Forms.FlatStyle
            Get
                Return CType(Me("svClokfontStyle"),Global.System.Windows.Forms.FlatStyle)
            End Get
            Set
                Me("svClokfontStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property svPanicType() As Byte
            Get
                Return CType(Me("svPanicType"),Byte)
            End Get
            Set
                Me("svPanicType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svWallStartFlg() As Boolean
            Get
                Return CType(Me("svWallStartFlg"),Boolean)
            End Get
            Set
                Me("svWallStartFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property imgDsoPos() As Global.System.Drawing.Point
            Get
                Return CType(Me("imgDsoPos"),Global.System.Drawing.Point)
            End Get
            Set
                Me("imgDsoPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("234, 163")>  _
        Public Property imgDspSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("imgDspSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("imgDspSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svAppKidou() As Boolean
            Get
                Return CType(Me("svAppKidou"),Boolean)
            End Get
            Set
                Me("svAppKidou") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property svWallSelectType() As String
            Get
                Return CType(Me("svWallSelectType"),String)
            End Get
            Set
                Me("svWallSelectType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svWallClickChengeFlg() As Boolean
            Get
                Return CType(Me("svWallClickChengeFlg"),Boolean)
            End Get
            Set
                Me("svWallClickChengeFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svOpenAppName() As String
            Get
                Return CType(Me("svOpenAppName"),String)
            End Get
            Set
                Me("svOpenAppName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property svPanicPos() As Byte
            Get
                Return CType(Me("svPanicPos"),Byte)
            End Get
            Set
                Me("svPanicPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("24")>  _
        Public Property svCloseH() As Integer
            Get
                Return CType(Me("svCloseH"),Integer)
            End Get
            Set
                Me("svCloseH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("126")>  _
        Public Property svCloseW() As Integer
            Get
                Return CType(Me("svCloseW"),Integer)
            End Get
            Set
                Me("svCloseW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svPassWord() As String
            Get
                Return CType(Me("svPassWord"),String)
            End Get
            Set
                Me("svPassWord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svSwapFlg() As Boolean
            Get
                Return CType(Me("svSwapFlg"),Boolean)
            End Get
            Set
                Me("svSwapFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property svStanbyPos() As Global.System.Drawing.Point
            Get
                Return CType(Me("svStanbyPos"),Global.System.Drawing.Point)
            End Get
            Set
                Me("svStanbyPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svToukaFlg() As Boolean
            Get
                Return CType(Me("svToukaFlg"),Boolean)
            End Get
            Set
                Me("svToukaFlg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property svTabIndex() As Integer
            Get
                Return CType(Me("svTabIndex"),Integer)
            End Get
            Set
                Me("svTabIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svLicense() As String
            Get
                Return CType(Me("svLicense"),String)
            End Get
            Set
                Me("svLicense") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svToukaH() As String
            Get
                Return CType(Me("svToukaH"),String)
            End Get
            Set
                Me("svToukaH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svToukaW() As String
            Get
                Return CType(Me("svToukaW"),String)
            End Get
            Set
                Me("svToukaW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("232, 176")>  _
        Public Property svLabelPos() As Global.System.Drawing.Point
            Get
                Return CType(Me("svLabelPos"),Global.System.Drawing.Point)
            End Get
            Set
                Me("svLabelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80, 40")>  _
        Public Property svLabelSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("svLabelSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("svLabelSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property svClikIconChenge() As Boolean
            Get
                Return CType(Me("svClikIconChenge"),Boolean)
            End Get
            Set
                Me("svClikIconChenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svPassCountOut() As Boolean
            Get
                Return CType(Me("svPassCountOut"),Boolean)
            End Get
            Set
                Me("svPassCountOut") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svPset() As String
            Get
                Return CType(Me("svPset"),String)
            End Get
            Set
                Me("svPset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svClipCheck() As Boolean
            Get
                Return CType(Me("svClipCheck"),Boolean)
            End Get
            Set
                Me("svClipCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property svMascotFile() As String
            Get
                Return CType(Me("svMascotFile"),String)
            End Get
            Set
                Me("svMascotFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property svVerjonChk() As Boolean
            Get
                Return CType(Me("svVerjonChk"),Boolean)
            End Get
            Set
                Me("svVerjonChk") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property svMouseKirikae() As Boolean
            Get
                Return CType(Me("svMouseKirikae"),Boolean)
            End Get
            Set
                Me("svMouseKirikae") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.PanicHoger.My.MySettings
            Get
                Return Global.PanicHoger.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
