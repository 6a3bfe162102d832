Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\IZ4DataCluster.mdb")>  _
        Public ReadOnly Property IZ4DataClusterConnectionString() As String
            Get
                Return CType(Me("IZ4DataClusterConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Italiano")>  _
        Public Property Lingua() As String
            Get
                Return CType(Me("Lingua"),String)
            End Get
            Set
                Me("Lingua") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FileName() As String
            Get
                Return CType(Me("FileName"),String)
            End Get
            Set
                Me("FileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FileTitle() As String
            Get
                Return CType(Me("FileTitle"),String)
            End Get
            Set
                Me("FileTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location1() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location1"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("331, 326")>  _
        Public Property Size1() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size1"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GrayBackcolor() As Boolean
            Get
                Return CType(Me("GrayBackcolor"),Boolean)
            End Get
            Set
                Me("GrayBackcolor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location2() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location2"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property chartColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("chartColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("chartColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location3() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location3"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("467, 255")>  _
        Public Property Size3() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size3"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location4() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location4"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("419, 261")>  _
        Public Property Size4() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size4"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("436, 261")>  _
        Public Property Size2() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size2"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowAwardChart() As Boolean
            Get
                Return CType(Me("ShowAwardChart"),Boolean)
            End Get
            Set
                Me("ShowAwardChart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowCurrentYear() As Boolean
            Get
                Return CType(Me("ShowCurrentYear"),Boolean)
            End Get
            Set
                Me("ShowCurrentYear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location5() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location5"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size5() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size5"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location6() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location6"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("356, 229")>  _
        Public Property Size6() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size6"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location7() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location7"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("415, 264")>  _
        Public Property Size7() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size7"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location8() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location8"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("402, 273")>  _
        Public Property Size8() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size8"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelWAS() As Boolean
            Get
                Return CType(Me("ShowDatalabelWAS"),Boolean)
            End Get
            Set
                Me("ShowDatalabelWAS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelWAZ() As Boolean
            Get
                Return CType(Me("ShowDatalabelWAZ"),Boolean)
            End Get
            Set
                Me("ShowDatalabelWAZ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelDXCC() As Boolean
            Get
                Return CType(Me("ShowDatalabelDXCC"),Boolean)
            End Get
            Set
                Me("ShowDatalabelDXCC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelQSO() As Boolean
            Get
                Return CType(Me("ShowDatalabelQSO"),Boolean)
            End Get
            Set
                Me("ShowDatalabelQSO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelDXCC_Main() As Boolean
            Get
                Return CType(Me("ShowDatalabelDXCC_Main"),Boolean)
            End Get
            Set
                Me("ShowDatalabelDXCC_Main") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowToolTip() As Boolean
            Get
                Return CType(Me("ShowToolTip"),Boolean)
            End Get
            Set
                Me("ShowToolTip") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location9() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location9"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size9() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size9"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location10() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location10"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size10() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size10"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location11() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location11"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size11() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size11"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ModeIndex() As Integer
            Get
                Return CType(Me("ModeIndex"),Integer)
            End Get
            Set
                Me("ModeIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelMonth() As Boolean
            Get
                Return CType(Me("ShowDatalabelMonth"),Boolean)
            End Get
            Set
                Me("ShowDatalabelMonth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelCont() As Boolean
            Get
                Return CType(Me("ShowDatalabelCont"),Boolean)
            End Get
            Set
                Me("ShowDatalabelCont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location12() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location12"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("364, 255")>  _
        Public Property Size12() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size12"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelCQDXFIELD() As Boolean
            Get
                Return CType(Me("ShowDatalabelCQDXFIELD"),Boolean)
            End Get
            Set
                Me("ShowDatalabelCQDXFIELD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelDXCCCumulative() As Boolean
            Get
                Return CType(Me("ShowDatalabelDXCCCumulative"),Boolean)
            End Get
            Set
                Me("ShowDatalabelDXCCCumulative") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property Location13() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location13"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location14() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location14"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size14() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size14"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelModeAlltime() As Boolean
            Get
                Return CType(Me("ShowDatalabelModeAlltime"),Boolean)
            End Get
            Set
                Me("ShowDatalabelModeAlltime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location15() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location15"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size15() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size15"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelBandAlltime() As Boolean
            Get
                Return CType(Me("ShowDatalabelBandAlltime"),Boolean)
            End Get
            Set
                Me("ShowDatalabelBandAlltime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size16() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size16"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelModeThisyear() As Boolean
            Get
                Return CType(Me("ShowDatalabelModeThisyear"),Boolean)
            End Get
            Set
                Me("ShowDatalabelModeThisyear") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CurrentCountry() As Boolean
            Get
                Return CType(Me("CurrentCountry"),Boolean)
            End Get
            Set
                Me("CurrentCountry") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelQSObyMode() As Boolean
            Get
                Return CType(Me("ShowDatalabelQSObyMode"),Boolean)
            End Get
            Set
                Me("ShowDatalabelQSObyMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location11a() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location11a"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location11a") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size11a() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size11a"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size11a") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location11b() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location11b"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location11b") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size11b() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size11b"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size11b") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 17")>  _
        Public Property Location11c() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location11c"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location11c") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("284, 261")>  _
        Public Property Size11c() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size11c"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Size11c") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelDXCC_CW() As Boolean
            Get
                Return CType(Me("ShowDatalabelDXCC_CW"),Boolean)
            End Get
            Set
                Me("ShowDatalabelDXCC_CW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelDXCC_Digital() As Boolean
            Get
                Return CType(Me("ShowDatalabelDXCC_Digital"),Boolean)
            End Get
            Set
                Me("ShowDatalabelDXCC_Digital") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelDXCC_Phone() As Boolean
            Get
                Return CType(Me("ShowDatalabelDXCC_Phone"),Boolean)
            End Get
            Set
                Me("ShowDatalabelDXCC_Phone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property Location16() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location16"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property Location17() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location17"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelThismonthMode() As Boolean
            Get
                Return CType(Me("ShowDatalabelThismonthMode"),Boolean)
            End Get
            Set
                Me("ShowDatalabelThismonthMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelThisMonthBand() As Boolean
            Get
                Return CType(Me("ShowDatalabelThisMonthBand"),Boolean)
            End Get
            Set
                Me("ShowDatalabelThisMonthBand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelThismonthCont() As Boolean
            Get
                Return CType(Me("ShowDatalabelThismonthCont"),Boolean)
            End Get
            Set
                Me("ShowDatalabelThismonthCont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property Location18() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location18"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location18") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowDatalabelThisDay() As Boolean
            Get
                Return CType(Me("ShowDatalabelThisDay"),Boolean)
            End Get
            Set
                Me("ShowDatalabelThisDay") = value
            End Set
        End Property
    End Class
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DraveNix.My.MySettings
            Get
                Return Global.DraveNix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
