Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Tín hiệu tự động lưu My.Settings"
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
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property n1d() As String
            Get
                Return CType(Me("n1d"),String)
            End Get
            Set
                Me("n1d") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property n2d() As String
            Get
                Return CType(Me("n2d"),String)
            End Get
            Set
                Me("n2d") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TLTKCK() As String
            Get
                Return CType(Me("TLTKCK"),String)
            End Get
            Set
                Me("TLTKCK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TLTKDM() As String
            Get
                Return CType(Me("TLTKDM"),String)
            End Get
            Set
                Me("TLTKDM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TLBVlintel() As String
            Get
                Return CType(Me("TLBVlintel"),String)
            End Get
            Set
                Me("TLBVlintel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Bedaylintel() As String
            Get
                Return CType(Me("Bedaylintel"),String)
            End Get
            Set
                Me("Bedaylintel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TLBVTKS() As String
            Get
                Return CType(Me("TLBVTKS"),String)
            End Get
            Set
                Me("TLBVTKS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Mayin() As String
            Get
                Return CType(Me("Mayin"),String)
            End Get
            Set
                Me("Mayin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Khogiay() As String
            Get
                Return CType(Me("Khogiay"),String)
            End Get
            Set
                Me("Khogiay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Netin() As String
            Get
                Return CType(Me("Netin"),String)
            End Get
            Set
                Me("Netin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Tiento() As String
            Get
                Return CType(Me("Tiento"),String)
            End Get
            Set
                Me("Tiento") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Hauto() As String
            Get
                Return CType(Me("Hauto"),String)
            End Get
            Set
                Me("Hauto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Shcoc() As String
            Get
                Return CType(Me("Shcoc"),String)
            End Get
            Set
                Me("Shcoc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TextHeight() As String
            Get
                Return CType(Me("TextHeight"),String)
            End Get
            Set
                Me("TextHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Kiemtrafrm() As Boolean
            Get
                Return CType(Me("Kiemtrafrm"),Boolean)
            End Get
            Set
                Me("Kiemtrafrm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GBerong() As String
            Get
                Return CType(Me("GBerong"),String)
            End Get
            Set
                Me("GBerong") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Gchieucao() As String
            Get
                Return CType(Me("Gchieucao"),String)
            End Get
            Set
                Me("Gchieucao") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Gcaotrinh() As String
            Get
                Return CType(Me("Gcaotrinh"),String)
            End Get
            Set
                Me("Gcaotrinh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GSl1() As String
            Get
                Return CType(Me("GSl1"),String)
            End Get
            Set
                Me("GSl1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GDK1() As String
            Get
                Return CType(Me("GDK1"),String)
            End Get
            Set
                Me("GDK1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GSL2() As String
            Get
                Return CType(Me("GSL2"),String)
            End Get
            Set
                Me("GSL2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GDK2() As String
            Get
                Return CType(Me("GDK2"),String)
            End Get
            Set
                Me("GDK2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GDAITRONG() As Boolean
            Get
                Return CType(Me("GDAITRONG"),Boolean)
            End Get
            Set
                Me("GDAITRONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GKCDAITRONG() As String
            Get
                Return CType(Me("GKCDAITRONG"),String)
            End Get
            Set
                Me("GKCDAITRONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GVITRIDAITRONG() As String
            Get
                Return CType(Me("GVITRIDAITRONG"),String)
            End Get
            Set
                Me("GVITRIDAITRONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GLOAIDAI() As String
            Get
                Return CType(Me("GLOAIDAI"),String)
            End Get
            Set
                Me("GLOAIDAI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GDOANBEKET() As String
            Get
                Return CType(Me("GDOANBEKET"),String)
            End Get
            Set
                Me("GDOANBEKET") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GDOANBEKED() As String
            Get
                Return CType(Me("GDOANBEKED"),String)
            End Get
            Set
                Me("GDOANBEKED") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GABV() As String
            Get
                Return CType(Me("GABV"),String)
            End Get
            Set
                Me("GABV") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GDKDAINGOAI() As String
            Get
                Return CType(Me("GDKDAINGOAI"),String)
            End Get
            Set
                Me("GDKDAINGOAI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GKCDAINGOAI() As String
            Get
                Return CType(Me("GKCDAINGOAI"),String)
            End Get
            Set
                Me("GKCDAINGOAI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GDKDAITRONG() As String
            Get
                Return CType(Me("GDKDAITRONG"),String)
            End Get
            Set
                Me("GDKDAITRONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DatagridviewG() As String
            Get
                Return CType(Me("DatagridviewG"),String)
            End Get
            Set
                Me("DatagridviewG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ZamilTCK() As String
            Get
                Return CType(Me("ZamilTCK"),String)
            End Get
            Set
                Me("ZamilTCK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ZamilCBBindex() As String
            Get
                Return CType(Me("ZamilCBBindex"),String)
            End Get
            Set
                Me("ZamilCBBindex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ZamilT() As String
            Get
                Return CType(Me("ZamilT"),String)
            End Get
            Set
                Me("ZamilT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_Type() As String
            Get
                Return CType(Me("Lanhto_Type"),String)
            End Get
            Set
                Me("Lanhto_Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_L1() As String
            Get
                Return CType(Me("Lanhto_L1"),String)
            End Get
            Set
                Me("Lanhto_L1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_L2() As String
            Get
                Return CType(Me("Lanhto_L2"),String)
            End Get
            Set
                Me("Lanhto_L2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_B() As String
            Get
                Return CType(Me("Lanhto_B"),String)
            End Get
            Set
                Me("Lanhto_B") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_H() As String
            Get
                Return CType(Me("Lanhto_H"),String)
            End Get
            Set
                Me("Lanhto_H") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_SH1() As String
            Get
                Return CType(Me("Lanhto_SH1"),String)
            End Get
            Set
                Me("Lanhto_SH1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_SH2() As String
            Get
                Return CType(Me("Lanhto_SH2"),String)
            End Get
            Set
                Me("Lanhto_SH2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_SH3() As String
            Get
                Return CType(Me("Lanhto_SH3"),String)
            End Get
            Set
                Me("Lanhto_SH3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_BB() As String
            Get
                Return CType(Me("Lanhto_BB"),String)
            End Get
            Set
                Me("Lanhto_BB") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Lanhto_HH() As String
            Get
                Return CType(Me("Lanhto_HH"),String)
            End Get
            Set
                Me("Lanhto_HH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LANHTO_TL() As String
            Get
                Return CType(Me("LANHTO_TL"),String)
            End Get
            Set
                Me("LANHTO_TL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_Caotrinh() As String
            Get
                Return CType(Me("MB_Caotrinh"),String)
            End Get
            Set
                Me("MB_Caotrinh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_B1() As String
            Get
                Return CType(Me("MB_B1"),String)
            End Get
            Set
                Me("MB_B1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_B() As String
            Get
                Return CType(Me("MB_B"),String)
            End Get
            Set
                Me("MB_B") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_B2() As String
            Get
                Return CType(Me("MB_B2"),String)
            End Get
            Set
                Me("MB_B2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_H() As String
            Get
                Return CType(Me("MB_H"),String)
            End Get
            Set
                Me("MB_H") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_H1() As String
            Get
                Return CType(Me("MB_H1"),String)
            End Get
            Set
                Me("MB_H1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_H2() As String
            Get
                Return CType(Me("MB_H2"),String)
            End Get
            Set
                Me("MB_H2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH1() As String
            Get
                Return CType(Me("MB_SH1"),String)
            End Get
            Set
                Me("MB_SH1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH2() As String
            Get
                Return CType(Me("MB_SH2"),String)
            End Get
            Set
                Me("MB_SH2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SHD() As String
            Get
                Return CType(Me("MB_SHD"),String)
            End Get
            Set
                Me("MB_SHD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SHD1KC() As String
            Get
                Return CType(Me("MB_SHD1KC"),String)
            End Get
            Set
                Me("MB_SHD1KC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH3() As String
            Get
                Return CType(Me("MB_SH3"),String)
            End Get
            Set
                Me("MB_SH3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH4() As String
            Get
                Return CType(Me("MB_SH4"),String)
            End Get
            Set
                Me("MB_SH4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH3KC() As String
            Get
                Return CType(Me("MB_SH3KC"),String)
            End Get
            Set
                Me("MB_SH3KC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH4KC() As String
            Get
                Return CType(Me("MB_SH4KC"),String)
            End Get
            Set
                Me("MB_SH4KC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SHGSL() As String
            Get
                Return CType(Me("MB_SHGSL"),String)
            End Get
            Set
                Me("MB_SHGSL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SHG() As String
            Get
                Return CType(Me("MB_SHG"),String)
            End Get
            Set
                Me("MB_SHG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SHD2() As String
            Get
                Return CType(Me("MB_SHD2"),String)
            End Get
            Set
                Me("MB_SHD2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SHD2KC() As String
            Get
                Return CType(Me("MB_SHD2KC"),String)
            End Get
            Set
                Me("MB_SHD2KC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH1SL() As String
            Get
                Return CType(Me("MB_SH1SL"),String)
            End Get
            Set
                Me("MB_SH1SL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_SH2SL() As String
            Get
                Return CType(Me("MB_SH2SL"),String)
            End Get
            Set
                Me("MB_SH2SL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MB_THEPGIA() As Boolean
            Get
                Return CType(Me("MB_THEPGIA"),Boolean)
            End Get
            Set
                Me("MB_THEPGIA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_UONSH3() As String
            Get
                Return CType(Me("MB_UONSH3"),String)
            End Get
            Set
                Me("MB_UONSH3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_ABV() As String
            Get
                Return CType(Me("MB_ABV"),String)
            End Get
            Set
                Me("MB_ABV") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MB_CHUOI() As String
            Get
                Return CType(Me("MB_CHUOI"),String)
            End Get
            Set
                Me("MB_CHUOI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MB_GOPMONG() As Boolean
            Get
                Return CType(Me("MB_GOPMONG"),Boolean)
            End Get
            Set
                Me("MB_GOPMONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_TENMONG() As String
            Get
                Return CType(Me("MD_TENMONG"),String)
            End Get
            Set
                Me("MD_TENMONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_SOLUONG() As String
            Get
                Return CType(Me("MD_SOLUONG"),String)
            End Get
            Set
                Me("MD_SOLUONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_COTNENNHA() As String
            Get
                Return CType(Me("MD_COTNENNHA"),String)
            End Get
            Set
                Me("MD_COTNENNHA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_COTGIANG() As String
            Get
                Return CType(Me("MD_COTGIANG"),String)
            End Get
            Set
                Me("MD_COTGIANG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_COTDAYMONG() As String
            Get
                Return CType(Me("MD_COTDAYMONG"),String)
            End Get
            Set
                Me("MD_COTDAYMONG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_LX() As String
            Get
                Return CType(Me("MD_LX"),String)
            End Get
            Set
                Me("MD_LX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_LY() As String
            Get
                Return CType(Me("MD_LY"),String)
            End Get
            Set
                Me("MD_LY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_H1() As String
            Get
                Return CType(Me("MD_H1"),String)
            End Get
            Set
                Me("MD_H1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_H2() As String
            Get
                Return CType(Me("MD_H2"),String)
            End Get
            Set
                Me("MD_H2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_ABV() As String
            Get
                Return CType(Me("MD_ABV"),String)
            End Get
            Set
                Me("MD_ABV") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_BCOT() As String
            Get
                Return CType(Me("MD_BCOT"),String)
            End Get
            Set
                Me("MD_BCOT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_HCOT() As String
            Get
                Return CType(Me("MD_HCOT"),String)
            End Get
            Set
                Me("MD_HCOT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_KCX() As String
            Get
                Return CType(Me("MD_KCX"),String)
            End Get
            Set
                Me("MD_KCX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_KCY() As String
            Get
                Return CType(Me("MD_KCY"),String)
            End Get
            Set
                Me("MD_KCY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_BGIANG() As String
            Get
                Return CType(Me("MD_BGIANG"),String)
            End Get
            Set
                Me("MD_BGIANG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_HGIANG() As String
            Get
                Return CType(Me("MD_HGIANG"),String)
            End Get
            Set
                Me("MD_HGIANG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_DKX() As String
            Get
                Return CType(Me("MD_DKX"),String)
            End Get
            Set
                Me("MD_DKX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_DKY() As String
            Get
                Return CType(Me("MD_DKY"),String)
            End Get
            Set
                Me("MD_DKY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_KCTX() As String
            Get
                Return CType(Me("MD_KCTX"),String)
            End Get
            Set
                Me("MD_KCTX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_KCTY() As String
            Get
                Return CType(Me("MD_KCTY"),String)
            End Get
            Set
                Me("MD_KCTY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_PHUONGCHIULUC() As String
            Get
                Return CType(Me("MD_PHUONGCHIULUC"),String)
            End Get
            Set
                Me("MD_PHUONGCHIULUC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MD_NOITHEP() As String
            Get
                Return CType(Me("MD_NOITHEP"),String)
            End Get
            Set
                Me("MD_NOITHEP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TDC_SAPXEP() As String
            Get
                Return CType(Me("TDC_SAPXEP"),String)
            End Get
            Set
                Me("TDC_SAPXEP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\BELVATRO-Soft\BELVATRO-Soft\")>  _
        Public Property Duongdan() As String
            Get
                Return CType(Me("Duongdan"),String)
            End Get
            Set
                Me("Duongdan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Ktrafont() As Boolean
            Get
                Return CType(Me("Ktrafont"),Boolean)
            End Get
            Set
                Me("Ktrafont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property optruefalse() As Boolean
            Get
                Return CType(Me("optruefalse"),Boolean)
            End Get
            Set
                Me("optruefalse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property CocSoTP() As Integer
            Get
                Return CType(Me("CocSoTP"),Integer)
            End Get
            Set
                Me("CocSoTP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property Lmoc_d6() As Double
            Get
                Return CType(Me("Lmoc_d6"),Double)
            End Get
            Set
                Me("Lmoc_d6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property Lmoc_d8() As Double
            Get
                Return CType(Me("Lmoc_d8"),Double)
            End Get
            Set
                Me("Lmoc_d8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property Lmoc_d10() As Double
            Get
                Return CType(Me("Lmoc_d10"),Double)
            End Get
            Set
                Me("Lmoc_d10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Lmoc_d12() As Double
            Get
                Return CType(Me("Lmoc_d12"),Double)
            End Get
            Set
                Me("Lmoc_d12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("110")>  _
        Public Property Lmoc_d14() As Double
            Get
                Return CType(Me("Lmoc_d14"),Double)
            End Get
            Set
                Me("Lmoc_d14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("130")>  _
        Public Property Lmoc_d16() As Double
            Get
                Return CType(Me("Lmoc_d16"),Double)
            End Get
            Set
                Me("Lmoc_d16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140")>  _
        Public Property Lmoc_d18() As Double
            Get
                Return CType(Me("Lmoc_d18"),Double)
            End Get
            Set
                Me("Lmoc_d18") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property Lmoc_d20() As Double
            Get
                Return CType(Me("Lmoc_d20"),Double)
            End Get
            Set
                Me("Lmoc_d20") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("170")>  _
        Public Property Lmoc_d22() As Double
            Get
                Return CType(Me("Lmoc_d22"),Double)
            End Get
            Set
                Me("Lmoc_d22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("250")>  _
        Public Property Lmoc_d25() As Double
            Get
                Return CType(Me("Lmoc_d25"),Double)
            End Get
            Set
                Me("Lmoc_d25") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("280")>  _
        Public Property Lmoc_d28() As Double
            Get
                Return CType(Me("Lmoc_d28"),Double)
            End Get
            Set
                Me("Lmoc_d28") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("320")>  _
        Public Property Lmoc_d32() As Double
            Get
                Return CType(Me("Lmoc_d32"),Double)
            End Get
            Set
                Me("Lmoc_d32") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10*d")>  _
        Public Property Lmoc_dconlai() As String
            Get
                Return CType(Me("Lmoc_dconlai"),String)
            End Get
            Set
                Me("Lmoc_dconlai") = value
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
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
