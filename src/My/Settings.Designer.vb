Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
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
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=.\SQLEXPRESS;AttachDbFilename=|DataDirectory|\data\InvManDB1.mdf;In"& _ 
            "tegrated Security=True;User Instance=True")>  _
        Public ReadOnly Property InvManDB1ConnectionString1() As String
            Get
                Return CType(Me("InvManDB1ConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BackupDBOnClose() As Boolean
            Get
                Return CType(Me("BackupDBOnClose"),Boolean)
            End Get
            Set
                Me("BackupDBOnClose") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BackupFolder() As String
            Get
                Return CType(Me("BackupFolder"),String)
            End Get
            Set
                Me("BackupFolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CheckForUpdatesOnLaunch() As Boolean
            Get
                Return CType(Me("CheckForUpdatesOnLaunch"),Boolean)
            End Get
            Set
                Me("CheckForUpdatesOnLaunch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SerialNumber() As String
            Get
                Return CType(Me("SerialNumber"),String)
            End Get
            Set
                Me("SerialNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SettingsUpgraded() As Boolean
            Get
                Return CType(Me("SettingsUpgraded"),Boolean)
            End Get
            Set
                Me("SettingsUpgraded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CostEnabled() As Boolean
            Get
                Return CType(Me("CostEnabled"),Boolean)
            End Get
            Set
                Me("CostEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AlwaysAsk")>  _
        Public Property ItemUpdatePrompt() As String
            Get
                Return CType(Me("ItemUpdatePrompt"),String)
            End Get
            Set
                Me("ItemUpdatePrompt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AllowDeleteHistory() As Boolean
            Get
                Return CType(Me("AllowDeleteHistory"),Boolean)
            End Get
            Set
                Me("AllowDeleteHistory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AllowDeleteHistoryOption() As Boolean
            Get
                Return CType(Me("AllowDeleteHistoryOption"),Boolean)
            End Get
            Set
                Me("AllowDeleteHistoryOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ImagesEnabled() As Boolean
            Get
                Return CType(Me("ImagesEnabled"),Boolean)
            End Get
            Set
                Me("ImagesEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BarcodesEnabled() As Boolean
            Get
                Return CType(Me("BarcodesEnabled"),Boolean)
            End Get
            Set
                Me("BarcodesEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ForceUniqueBarcodes() As Boolean
            Get
                Return CType(Me("ForceUniqueBarcodes"),Boolean)
            End Get
            Set
                Me("ForceUniqueBarcodes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HideDisabledFields() As Boolean
            Get
                Return CType(Me("HideDisabledFields"),Boolean)
            End Get
            Set
                Me("HideDisabledFields") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PermCheckoutEnabled() As Boolean
            Get
                Return CType(Me("PermCheckoutEnabled"),Boolean)
            End Get
            Set
                Me("PermCheckoutEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemsColumns() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ItemsColumns"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("ItemsColumns") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemsFormLocation() As Global.System.Drawing.Point
            Get
                Dim value As Object = Me("ItemsFormLocation")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Point()
                End If
                Return CType(value,Global.System.Drawing.Point)
            End Get
            Set
                Me("ItemsFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemsFormSize() As Global.System.Drawing.Size
            Get
                Dim value As Object = Me("ItemsFormSize")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Size()
                End If
                Return CType(value,Global.System.Drawing.Size)
            End Get
            Set
                Me("ItemsFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemsColumnsVisible() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ItemsColumnsVisible"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("ItemsColumnsVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AllCheckOutColumns() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AllCheckOutColumns"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AllCheckOutColumns") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AllCheckOutFormLocation() As Global.System.Drawing.Point
            Get
                Dim value As Object = Me("AllCheckOutFormLocation")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Point()
                End If
                Return CType(value,Global.System.Drawing.Point)
            End Get
            Set
                Me("AllCheckOutFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AllCheckOutFormSize() As Global.System.Drawing.Size
            Get
                Dim value As Object = Me("AllCheckOutFormSize")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Size()
                End If
                Return CType(value,Global.System.Drawing.Size)
            End Get
            Set
                Me("AllCheckOutFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AllCheckOutColumnsVisible() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AllCheckOutColumnsVisible"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AllCheckOutColumnsVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentlyCheckedOutColumns() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("CurrentlyCheckedOutColumns"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("CurrentlyCheckedOutColumns") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentlyCheckedOutColumnsVisible() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("CurrentlyCheckedOutColumnsVisible"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("CurrentlyCheckedOutColumnsVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentlyCheckedOutFormSize() As Global.System.Drawing.Size
            Get
                Dim value As Object = Me("CurrentlyCheckedOutFormSize")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Size()
                End If
                Return CType(value,Global.System.Drawing.Size)
            End Get
            Set
                Me("CurrentlyCheckedOutFormSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentlyCheckedOutFormLocation() As Global.System.Drawing.Point
            Get
                Dim value As Object = Me("CurrentlyCheckedOutFormLocation")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Point()
                End If
                Return CType(value,Global.System.Drawing.Point)
            End Get
            Set
                Me("CurrentlyCheckedOutFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property QuantityEnabled() As Boolean
            Get
                Return CType(Me("QuantityEnabled"),Boolean)
            End Get
            Set
                Me("QuantityEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("$")>  _
        Public Property CurrencySymbol() As String
            Get
                Return CType(Me("CurrencySymbol"),String)
            End Get
            Set
                Me("CurrencySymbol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImagePath() As String
            Get
                Return CType(Me("ImagePath"),String)
            End Get
            Set
                Me("ImagePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SerialNumbersEnabled() As Boolean
            Get
                Return CType(Me("SerialNumbersEnabled"),Boolean)
            End Get
            Set
                Me("SerialNumbersEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ForceUniqueSerial() As Boolean
            Get
                Return CType(Me("ForceUniqueSerial"),Boolean)
            End Get
            Set
                Me("ForceUniqueSerial") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LocationEnabled() As Boolean
            Get
                Return CType(Me("LocationEnabled"),Boolean)
            End Get
            Set
                Me("LocationEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ModelNumberEnabled() As Boolean
            Get
                Return CType(Me("ModelNumberEnabled"),Boolean)
            End Get
            Set
                Me("ModelNumberEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BackupImages() As Boolean
            Get
                Return CType(Me("BackupImages"),Boolean)
            End Get
            Set
                Me("BackupImages") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SuppressExitMessage() As Boolean
            Get
                Return CType(Me("SuppressExitMessage"),Boolean)
            End Get
            Set
                Me("SuppressExitMessage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AllowDeleteCheckedOut() As Boolean
            Get
                Return CType(Me("AllowDeleteCheckedOut"),Boolean)
            End Get
            Set
                Me("AllowDeleteCheckedOut") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DefaultCheckedOutTo() As String
            Get
                Return CType(Me("DefaultCheckedOutTo"),String)
            End Get
            Set
                Me("DefaultCheckedOutTo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CheckInQtyEqualsQtyOut() As Boolean
            Get
                Return CType(Me("CheckInQtyEqualsQtyOut"),Boolean)
            End Get
            Set
                Me("CheckInQtyEqualsQtyOut") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.InventoryManager.My.MySettings
            Get
                Return Global.InventoryManager.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
