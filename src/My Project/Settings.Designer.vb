Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        '''입원반복처방 창과 컨트롤의 위치 ("이름|X|Y|폭|높이")
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?><ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" />")>
        Public ReadOnly Property InRepeat_ControlLocation() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("InRepeat_ControlLocation"), Global.System.Collections.Specialized.StringCollection)
            End Get
        End Property

        ' Mono saves only a setting that was assigned, not a collection changed in place, as
        ' ControlsSize_MakeCollection changes InRepeat_ControlLocation.
        Public Overrides Sub Save()
            Me("InRepeat_ControlLocation") = InRepeat_ControlLocation
            MyBase.Save()
        End Sub

        '''공휴일 (yyyyMMdd, 대체공휴일 포함, 공백으로 구분)
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(
            "20260101 20260216 20260217 20260218 20260301 20260302 20260505 20260524 20260525 20260603 " &
            "20260606 20260815 20260817 20260924 20260925 20260926 20261003 20261005 20261009 20261225 " &
            "20270101 20270206 20270207 20270208 20270209 20270301 20270505 20270513 20270606 20270815 " &
            "20270816 20270914 20270915 20270916 20271003 20271004 20271009 20271011 20271225 20271227")>
        Public ReadOnly Property InRepeat_Holidays() As String
            Get
                Return CType(Me("InRepeat_Holidays"), String)
            End Get
        End Property

    End Class

End Namespace
