Namespace Global.pelnodexModCommon

    Public Module ModCommon

        '''yyyyMMdd 를 yyyy-MM-dd 로 바꾼다 (Weekday, DateAdd, CDate 와 달력 표시용)
        Public Function Dtrim(ByVal ymd As String) As String
            ' Mid counts from 1 and returns a shorter or empty part when the string runs out, so
            ' 20261201 becomes 2026-12-01, and a short input gives empty fields rather than an
            ' error.
            Return Mid(ymd, 1, 4) & "-" & Mid(ymd, 5, 2) & "-" & Mid(ymd, 7, 2)
        End Function

        Public Function Msg(ByVal text As String, ByVal buttons As MessageBoxButtons, ByVal n As Integer, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function

        '''폼과 각 컨트롤의 위치, 크기를 "이름|X|Y|폭|높이" 로 저장
        Public Sub ControlsSize_MakeCollection(ByVal frm As Form, ByVal setting As Specialized.StringCollection)
            setting.Clear()
            AddControlSize(frm, setting)
        End Sub

        Private Sub AddControlSize(ByVal ctl As Control, ByVal setting As Specialized.StringCollection)
            ' The form's entry comes first, and each control is followed by all its nested
            ' controls, depth first.
            setting.Add(ctl.Name & "|" & ctl.Left & "|" & ctl.Top & "|" & ctl.Width & "|" & ctl.Height)
            For Each child As Control In ctl.Controls
                AddControlSize(child, setting)
            Next
        End Sub

        '''저장된 위치, 크기를 되돌린다. 저장된 것이 없으면 그대로 둔다.
        Public Sub ControlsSize_Load(ByVal frm As Form, ByVal setting As Specialized.StringCollection)
            For Each line As String In setting
                Dim v() As String = Split(line, "|")
                ' An entry with the form's name sizes the form itself; other names are searched
                ' through all nested controls, and a name that is no longer found is skipped.
                Dim ctl As Control = If(v(0) = frm.Name, frm, frm.Controls.Find(v(0), True).FirstOrDefault())
                If ctl IsNot Nothing Then ctl.SetBounds(v(1), v(2), v(3), v(4))
            Next
        End Sub

    End Module

End Namespace
