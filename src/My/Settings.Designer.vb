Option Strict On
Option Explicit On


Namespace My
   
   <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
    Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
    Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
   Partial Friend NotInheritable Class MySettings
      Inherits Global.System.Configuration.ApplicationSettingsBase
      
      Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
      
#Region "My.Settings 自動保存機能"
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
       Global.System.Configuration.DefaultSettingValueAttribute("192.168.000.002")>  _
      Public Property IniPrinterIp() As String
         Get
            Return CType(Me("IniPrinterIp"),String)
         End Get
         Set
            Me("IniPrinterIp") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("9100")>  _
      Public Property IniPrinterPort() As String
         Get
            Return CType(Me("IniPrinterPort"),String)
         End Get
         Set
            Me("IniPrinterPort") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("")>  _
      Public Property IniComPort() As String
         Get
            Return CType(Me("IniComPort"),String)
         End Get
         Set
            Me("IniComPort") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("38400")>  _
      Public Property IniComBaud() As String
         Get
            Return CType(Me("IniComBaud"),String)
         End Get
         Set
            Me("IniComBaud") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("None")>  _
      Public Property IniComHandshake() As String
         Get
            Return CType(Me("IniComHandshake"),String)
         End Get
         Set
            Me("IniComHandshake") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
      Public Property IniPrintHRI() As Boolean
         Get
            Return CType(Me("IniPrintHRI"),Boolean)
         End Get
         Set
            Me("IniPrintHRI") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute(".\QRMemoP.txt")>  _
      Public Property IniFileName() As String
         Get
            Return CType(Me("IniFileName"),String)
         End Get
         Set
            Me("IniFileName") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
      Public Property IniQrPixel() As Decimal
         Get
            Return CType(Me("IniQrPixel"),Decimal)
         End Get
         Set
            Me("IniQrPixel") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("L")>  _
      Public Property IniQrErc() As String
         Get
            Return CType(Me("IniQrErc"),String)
         End Get
         Set
            Me("IniQrErc") = value
         End Set
      End Property
      
      <Global.System.Configuration.UserScopedSettingAttribute(),  _
       Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
       Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
      Public Property IniPrintQty() As Decimal
         Get
            Return CType(Me("IniPrintQty"),Decimal)
         End Get
         Set
            Me("IniPrintQty") = value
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
      Friend ReadOnly Property Settings() As Global.QRMemoP.My.MySettings
         Get
            Return Global.QRMemoP.My.MySettings.Default
         End Get
      End Property
   End Module
End Namespace
