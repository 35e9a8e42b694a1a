Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The user-scoped settings that the main window, the plots and the settings dialog read and
    ''' write, with their defaults. Saved on exit when My.Application.SaveMySettingsOnExit is set.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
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
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Abs_Abs() As Boolean
            Get
                Return CType(Me("Abs_Abs"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Abs_Abs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Abs_Log10() As Boolean
            Get
                Return CType(Me("Abs_Log10"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Abs_Log10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FT_rad() As Boolean
            Get
                Return CType(Me("FT_rad"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FT_rad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FT_InputALL() As Boolean
            Get
                Return CType(Me("FT_InputALL"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FT_InputALL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FT_InputDisp() As Boolean
            Get
                Return CType(Me("FT_InputDisp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FT_InputDisp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FT_OutputALL() As Boolean
            Get
                Return CType(Me("FT_OutputALL"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FT_OutputALL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property File_Comment() As Boolean
            Get
                Return CType(Me("File_Comment"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("File_Comment") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Graph_ChangeColor() As Boolean
            Get
                Return CType(Me("Graph_ChangeColor"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_ChangeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Graph_quick0() As Boolean
            Get
                Return CType(Me("Graph_quick0"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_quick0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Graph_quick1() As Boolean
            Get
                Return CType(Me("Graph_quick1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_quick1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Graph_quick2() As Boolean
            Get
                Return CType(Me("Graph_quick2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_quick2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Graph_quick3() As Boolean
            Get
                Return CType(Me("Graph_quick3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_quick3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Graph_quick4() As Boolean
            Get
                Return CType(Me("Graph_quick4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_quick4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Graph_quick5() As Boolean
            Get
                Return CType(Me("Graph_quick5"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Graph_quick5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MultiLoad_AVG() As Boolean
            Get
                Return CType(Me("MultiLoad_AVG"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MultiLoad_AVG") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MultiLoad_APP() As Boolean
            Get
                Return CType(Me("MultiLoad_APP"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MultiLoad_APP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MultiLoad_APPH() As Boolean
            Get
                Return CType(Me("MultiLoad_APPH"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MultiLoad_APPH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MultiLoad_Diag() As Boolean
            Get
                Return CType(Me("MultiLoad_Diag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MultiLoad_Diag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Print_Date() As Boolean
            Get
                Return CType(Me("Print_Date"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Print_Date") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property File_Ltime() As Integer
            Get
                Return CType(Me("File_Ltime"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("File_Ltime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property File_Lsig() As Integer
            Get
                Return CType(Me("File_Lsig"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("File_Lsig") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property File_Lfreq() As Integer
            Get
                Return CType(Me("File_Lfreq"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("File_Lfreq") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property File_Lpow() As Integer
            Get
                Return CType(Me("File_Lpow"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("File_Lpow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property File_Lphase() As Integer
            Get
                Return CType(Me("File_Lphase"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("File_Lphase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property File_timeunit() As Integer
            Get
                Return CType(Me("File_timeunit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("File_timeunit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FT_ZF() As Integer
            Get
                Return CType(Me("FT_ZF"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FT_ZF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FT_Apd() As Integer
            Get
                Return CType(Me("FT_Apd"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FT_Apd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Print_Legend() As Integer
            Get
                Return CType(Me("Print_Legend"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Print_Legend") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property nk_reflect() As Integer
            Get
                Return CType(Me("nk_reflect"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("nk_reflect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")> _
        Public Property Graph_margin() As Double
            Get
                Return CType(Me("Graph_margin"), Double)
            End Get
            Set(ByVal value As Double)
                Me("Graph_margin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")> _
        Public Property Graph_offset() As Double
            Get
                Return CType(Me("Graph_offset"), Double)
            End Get
            Set(ByVal value As Double)
                Me("Graph_offset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FT_InputL() As Double
            Get
                Return CType(Me("FT_InputL"), Double)
            End Get
            Set(ByVal value As Double)
                Me("FT_InputL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property FT_InputH() As Double
            Get
                Return CType(Me("FT_InputH"), Double)
            End Get
            Set(ByVal value As Double)
                Me("FT_InputH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FT_OutputL() As Double
            Get
                Return CType(Me("FT_OutputL"), Double)
            End Get
            Set(ByVal value As Double)
                Me("FT_OutputL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property FT_OutputH() As Double
            Get
                Return CType(Me("FT_OutputH"), Double)
            End Get
            Set(ByVal value As Double)
                Me("FT_OutputH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.0001")> _
        Public Property nk_syuusoku() As Double
            Get
                Return CType(Me("nk_syuusoku"), Double)
            End Get
            Set(ByVal value As Double)
                Me("nk_syuusoku") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("#")> _
        Public Property File_LHeader() As String
            Get
                Return CType(Me("File_LHeader"), String)
            End Get
            Set(ByVal value As String)
                Me("File_LHeader") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("#")> _
        Public Property File_SHeader() As String
            Get
                Return CType(Me("File_SHeader"), String)
            End Get
            Set(ByVal value As String)
                Me("File_SHeader") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property File_StartupPath() As String
            Get
                Return CType(Me("File_StartupPath"), String)
            End Get
            Set(ByVal value As String)
                Me("File_StartupPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property nk_initn() As String
            Get
                Return CType(Me("nk_initn"), String)
            End Get
            Set(ByVal value As String)
                Me("nk_initn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property nk_initk() As String
            Get
                Return CType(Me("nk_initk"), String)
            End Get
            Set(ByVal value As String)
                Me("nk_initk") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property nk_thickness() As String
            Get
                Return CType(Me("nk_thickness"), String)
            End Get
            Set(ByVal value As String)
                Me("nk_thickness") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Time Domain Data")> _
        Public Property Graph_Title0() As String
            Get
                Return CType(Me("Graph_Title0"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Time / ps")> _
        Public Property Graph_xl0() As String
            Get
                Return CType(Me("Graph_xl0"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_xl0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Intensity / a.u.")> _
        Public Property Graph_yl0() As String
            Get
                Return CType(Me("Graph_yl0"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Single Beam Spectrum")> _
        Public Property Graph_Title1() As String
            Get
                Return CType(Me("Graph_Title1"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Frequency / THz")> _
        Public Property Graph_xl1() As String
            Get
                Return CType(Me("Graph_xl1"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_xl1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Power / a.u.")> _
        Public Property Graph_yl1() As String
            Get
                Return CType(Me("Graph_yl1"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Phase Spectrum")> _
        Public Property Graph_Title2() As String
            Get
                Return CType(Me("Graph_Title2"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Frequency / THz")> _
        Public Property Graph_xl2() As String
            Get
                Return CType(Me("Graph_xl2"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_xl2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Phase / rad.")> _
        Public Property Graph_yl2() As String
            Get
                Return CType(Me("Graph_yl2"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Absorbance")> _
        Public Property Graph_Title3() As String
            Get
                Return CType(Me("Graph_Title3"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Frequency / THz")> _
        Public Property Graph_xl3() As String
            Get
                Return CType(Me("Graph_xl3"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_xl3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Absorbance")> _
        Public Property Graph_yl3() As String
            Get
                Return CType(Me("Graph_yl3"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Refractive Index n")> _
        Public Property Graph_Title4() As String
            Get
                Return CType(Me("Graph_Title4"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Frequency / THz")> _
        Public Property Graph_xl4() As String
            Get
                Return CType(Me("Graph_xl4"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_xl4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("n")> _
        Public Property Graph_yl4() As String
            Get
                Return CType(Me("Graph_yl4"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Refractive Index k")> _
        Public Property Graph_Title5() As String
            Get
                Return CType(Me("Graph_Title5"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Frequency / THz")> _
        Public Property Graph_xl5() As String
            Get
                Return CType(Me("Graph_xl5"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_xl5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("k")> _
        Public Property Graph_yl5() As String
            Get
                Return CType(Me("Graph_yl5"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Transmittance")> _
        Public Property Graph_Title31() As String
            Get
                Return CType(Me("Graph_Title31"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_Title31") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Transmittance / %")> _
        Public Property Graph_yl31() As String
            Get
                Return CType(Me("Graph_yl31"), String)
            End Get
            Set(ByVal value As String)
                Me("Graph_yl31") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")> _
        Public Property Color0() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color0"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color0") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property Color1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color1"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Green")> _
        Public Property Color2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color2"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Magenta")> _
        Public Property Color3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color3"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkOrange")> _
        Public Property Color4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color4"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkCyan")> _
        Public Property Color5() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color5"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Purple")> _
        Public Property Color6() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color6"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property Color7() As Global.System.Drawing.Color
            Get
                Return CType(Me("Color7"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Color7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt")> _
        Public Property Graph_TFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Graph_TFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("Graph_TFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")> _
        Public Property Graph_XFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Graph_XFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("Graph_XFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")> _
        Public Property Graph_YFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Graph_YFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("Graph_YFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")> _
        Public Property Graph_LFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Graph_LFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("Graph_LFont") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.WindowsApplication1.My.MySettings
            Get
                Return Global.WindowsApplication1.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
