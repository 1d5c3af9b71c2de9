Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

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

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("STM2.cfg")> _
        Public Property Setup() As String
            Get
                Return CType(Me("Setup"), String)
            End Get
            Set(ByVal value As String)
                Me("Setup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property captureFolder() As String
            Get
                Return CType(Me("captureFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("captureFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property logViewer() As String
            Get
                Return CType(Me("logViewer"), String)
            End Get
            Set(ByVal value As String)
                Me("logViewer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property mainPosX() As Integer
            Get
                Return CType(Me("mainPosX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("mainPosX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property mainPosY() As Integer
            Get
                Return CType(Me("mainPosY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("mainPosY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property mainSizeX() As Integer
            Get
                Return CType(Me("mainSizeX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("mainSizeX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property mainSizeY() As Integer
            Get
                Return CType(Me("mainSizeY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("mainSizeY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Yellow")> _
        Public Property Line1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line1Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line1Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Cyan")> _
        Public Property Line2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line2Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line2Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Magenta")> _
        Public Property Line3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line3Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line3Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Lime")> _
        Public Property Line4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line4Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line4Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Orange")> _
        Public Property Line5Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line5Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line5Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property Line6Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line6Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line6Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("DodgerBlue")> _
        Public Property Line7Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line7Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line7Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property Line8Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Line8Color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Line8Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("60")> _
        Public Property GraphXRange() As Single
            Get
                Return CType(Me("GraphXRange"), Single)
            End Get
            Set(ByVal value As Single)
                Me("GraphXRange") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("75")> _
        Public Property xAxisScroll() As Single
            Get
                Return CType(Me("xAxisScroll"), Single)
            End Get
            Set(ByVal value As Single)
                Me("xAxisScroll") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("60")> _
        Public Property xAxisTextMajorInterval() As Single
            Get
                Return CType(Me("xAxisTextMajorInterval"), Single)
            End Get
            Set(ByVal value As Single)
                Me("xAxisTextMajorInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property xAxisTextMinorInterval() As Single
            Get
                Return CType(Me("xAxisTextMinorInterval"), Single)
            End Get
            Set(ByVal value As Single)
                Me("xAxisTextMinorInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Rate")> _
        Public Property rateGraphTitle() As String
            Get
                Return CType(Me("rateGraphTitle"), String)
            End Get
            Set(ByVal value As String)
                Me("rateGraphTitle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property rateGraphYMin() As Single
            Get
                Return CType(Me("rateGraphYMin"), Single)
            End Get
            Set(ByVal value As Single)
                Me("rateGraphYMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property rateGraphYMax() As Single
            Get
                Return CType(Me("rateGraphYMax"), Single)
            End Get
            Set(ByVal value As Single)
                Me("rateGraphYMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property rateGraphXGridResolution() As Single
            Get
                Return CType(Me("rateGraphXGridResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("rateGraphXGridResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property rateGraphYGridResolution() As Single
            Get
                Return CType(Me("rateGraphYGridResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("rateGraphYGridResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property rateGraphXTickResolution() As Single
            Get
                Return CType(Me("rateGraphXTickResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("rateGraphXTickResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property rateGraphYTickResolution() As Single
            Get
                Return CType(Me("rateGraphYTickResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("rateGraphYTickResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property rateGraphXGridEnable() As Boolean
            Get
                Return CType(Me("rateGraphXGridEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("rateGraphXGridEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property rateGraphYGridEnable() As Boolean
            Get
                Return CType(Me("rateGraphYGridEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("rateGraphYGridEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property rateGraphXAxisEnable() As Boolean
            Get
                Return CType(Me("rateGraphXAxisEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("rateGraphXAxisEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property rateGraphYAxisEnable() As Boolean
            Get
                Return CType(Me("rateGraphYAxisEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("rateGraphYAxisEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property rateSolidYZero() As Boolean
            Get
                Return CType(Me("rateSolidYZero"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("rateSolidYZero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Thickness")> _
        Public Property thickGraphTitle() As String
            Get
                Return CType(Me("thickGraphTitle"), String)
            End Get
            Set(ByVal value As String)
                Me("thickGraphTitle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property thickGraphYMin() As Single
            Get
                Return CType(Me("thickGraphYMin"), Single)
            End Get
            Set(ByVal value As Single)
                Me("thickGraphYMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property thickGraphYMax() As Single
            Get
                Return CType(Me("thickGraphYMax"), Single)
            End Get
            Set(ByVal value As Single)
                Me("thickGraphYMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property thickGraphXGridResolution() As Single
            Get
                Return CType(Me("thickGraphXGridResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("thickGraphXGridResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property thickGraphYGridResolution() As Single
            Get
                Return CType(Me("thickGraphYGridResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("thickGraphYGridResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property thickGraphXTickResolution() As Single
            Get
                Return CType(Me("thickGraphXTickResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("thickGraphXTickResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property thickGraphYTickResolution() As Single
            Get
                Return CType(Me("thickGraphYTickResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("thickGraphYTickResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property thickGraphXGridEnable() As Boolean
            Get
                Return CType(Me("thickGraphXGridEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("thickGraphXGridEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property thickGraphYGridEnable() As Boolean
            Get
                Return CType(Me("thickGraphYGridEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("thickGraphYGridEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property thickGraphXAxisEnable() As Boolean
            Get
                Return CType(Me("thickGraphXAxisEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("thickGraphXAxisEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property thickGraphYAxisEnable() As Boolean
            Get
                Return CType(Me("thickGraphYAxisEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("thickGraphYAxisEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property thickSolidYZero() As Boolean
            Get
                Return CType(Me("thickSolidYZero"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("thickSolidYZero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Frequency")> _
        Public Property freqGraphTitle() As String
            Get
                Return CType(Me("freqGraphTitle"), String)
            End Get
            Set(ByVal value As String)
                Me("freqGraphTitle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property freqGraphYMin() As Single
            Get
                Return CType(Me("freqGraphYMin"), Single)
            End Get
            Set(ByVal value As Single)
                Me("freqGraphYMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("6.1")> _
        Public Property freqGraphYMax() As Single
            Get
                Return CType(Me("freqGraphYMax"), Single)
            End Get
            Set(ByVal value As Single)
                Me("freqGraphYMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property freqGraphXGridResolution() As Single
            Get
                Return CType(Me("freqGraphXGridResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("freqGraphXGridResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")> _
        Public Property freqGraphYGridResolution() As Single
            Get
                Return CType(Me("freqGraphYGridResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("freqGraphYGridResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property freqGraphXTickResolution() As Single
            Get
                Return CType(Me("freqGraphXTickResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("freqGraphXTickResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")> _
        Public Property freqGraphYTickResolution() As Single
            Get
                Return CType(Me("freqGraphYTickResolution"), Single)
            End Get
            Set(ByVal value As Single)
                Me("freqGraphYTickResolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property freqGraphXGridEnable() As Boolean
            Get
                Return CType(Me("freqGraphXGridEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("freqGraphXGridEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property freqGraphYGridEnable() As Boolean
            Get
                Return CType(Me("freqGraphYGridEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("freqGraphYGridEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property freqGraphXAxisEnable() As Boolean
            Get
                Return CType(Me("freqGraphXAxisEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("freqGraphXAxisEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property freqGraphYAxisEnable() As Boolean
            Get
                Return CType(Me("freqGraphYAxisEnable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("freqGraphYAxisEnable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property freqSolidYZero() As Boolean
            Get
                Return CType(Me("freqSolidYZero"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("freqSolidYZero") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.STM2.My.MySettings
            Get
                Return Global.STM2.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
