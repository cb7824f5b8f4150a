Option Strict On
Option Explicit On

Namespace My

    ' The program's user-scoped settings, kept by ApplicationSettingsBase; their defaults stand in Settings.settings.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono writes a setting that still holds its default as empty, which reads back as "" for a
        ' text, so each value is set before it is saved.
        Public Overrides Sub Save()
            For Each nustatymas As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(nustatymas.Name) = Me(nustatymas.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property firstRun() As Boolean
            Get
                Return CType(Me("firstRun"), Boolean)
            End Get
            Set
                Me("firstRun") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property dbPath() As String
            Get
                Return CType(Me("dbPath"), String)
            End Get
            Set
                Me("dbPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property connectionString() As String
            Get
                Return CType(Me("connectionString"), String)
            End Get
            Set
                Me("connectionString") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FakturuSaugojimoKelias() As String
            Get
                Return CType(Me("FakturuSaugojimoKelias"), String)
            End Get
            Set
                Me("FakturuSaugojimoKelias") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("lt-LT")>
        Public Property FKalba() As String
            Get
                Return CType(Me("FKalba"), String)
            End Get
            Set
                Me("FKalba") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LogotipoKelias() As String
            Get
                Return CType(Me("LogotipoKelias"), String)
            End Get
            Set
                Me("LogotipoKelias") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Kairėje")>
        Public Property logotipoLygiavimas() As String
            Get
                Return CType(Me("logotipoLygiavimas"), String)
            End Get
            Set
                Me("logotipoLygiavimas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property logoPlotis() As Double
            Get
                Return CType(Me("logoPlotis"), Double)
            End Get
            Set
                Me("logoPlotis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property logoAukstis() As Double
            Get
                Return CType(Me("logoAukstis"), Double)
            End Get
            Set
                Me("logoAukstis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property originalusLogoDydis() As Boolean
            Get
                Return CType(Me("originalusLogoDydis"), Boolean)
            End Get
            Set
                Me("originalusLogoDydis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property tikslumas() As Integer
            Get
                Return CType(Me("tikslumas"), Integer)
            End Get
            Set
                Me("tikslumas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property sriftoDydis() As Integer
            Get
                Return CType(Me("sriftoDydis"), Integer)
            End Get
            Set
                Me("sriftoDydis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property fakturosPavBold() As Boolean
            Get
                Return CType(Me("fakturosPavBold"), Boolean)
            End Get
            Set
                Me("fakturosPavBold") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property nespausdintiBankoKodo() As Boolean
            Get
                Return CType(Me("nespausdintiBankoKodo"), Boolean)
            End Get
            Set
                Me("nespausdintiBankoKodo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property rekvizitaiVienojeEiluteje() As Boolean
            Get
                Return CType(Me("rekvizitaiVienojeEiluteje"), Boolean)
            End Get
            Set
                Me("rekvizitaiVienojeEiluteje") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property visadaSpausdintiGaunantiji() As Boolean
            Get
                Return CType(Me("visadaSpausdintiGaunantiji"), Boolean)
            End Get
            Set
                Me("visadaSpausdintiGaunantiji") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PvmId() As Integer
            Get
                Return CType(Me("PvmId"), Integer)
            End Get
            Set
                Me("PvmId") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property paskutinisNaudotasPVM() As Integer
            Get
                Return CType(Me("paskutinisNaudotasPVM"), Integer)
            End Get
            Set
                Me("paskutinisNaudotasPVM") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Išankstinė sąskaita faktūra")>
        Public Property isankstinesSaskPav() As String
            Get
                Return CType(Me("isankstinesSaskPav"), String)
            End Get
            Set
                Me("isankstinesSaskPav") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property atvirkstinioPVMPastaba() As String
            Get
                Return CType(Me("atvirkstinioPVMPastaba"), String)
            End Get
            Set
                Me("atvirkstinioPVMPastaba") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property restAPIUrl() As String
            Get
                Return CType(Me("restAPIUrl"), String)
            End Get
            Set
                Me("restAPIUrl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property vartotojoRaktas() As String
            Get
                Return CType(Me("vartotojoRaktas"), String)
            End Get
            Set
                Me("vartotojoRaktas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property vartotojoSlapt() As String
            Get
                Return CType(Me("vartotojoSlapt"), String)
            End Get
            Set
                Me("vartotojoSlapt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property iSAFFailoKelias() As String
            Get
                Return CType(Me("iSAFFailoKelias"), String)
            End Get
            Set
                Me("iSAFFailoKelias") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property vartotojoVadovoKelias() As String
            Get
                Return CType(Me("vartotojoVadovoKelias"), String)
            End Get
            Set
                Me("vartotojoVadovoKelias") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.Inviare.My.MySettings
            Get
                Return Global.Inviare.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
