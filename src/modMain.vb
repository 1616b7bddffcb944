''' <summary>
''' Fills the dialog from the command line, using today and 7 days when they are missing and
''' treating each later argument as self or as a new inDays; then it shows the dialog and prints
''' inDays if something was selected.
''' </summary>
Module modMain

    '''사용법: galvaVo.exe [yyyyMMdd [일수 [inDays] [self]]]  (inDays: 탭으로 구분한 1 과 0)
    Public Sub Main(ByVal args() As String)
        Dim frm As New frmInRepeat
        frm.Symd = If(args.Length > 0, args(0), Format(Now, "yyyyMMdd"))
        frm.maxDays = If(args.Length > 1, CLng(args(1)), 7)
        For i As Integer = 2 To args.Length - 1
            If args(i) = "self" Then frm.SelfMedicineBool = True Else frm.inDays = args(i)
        Next
        frm.Environment_Setting()
        frm.ShowDialog()
        If frm.inSelected Then Console.WriteLine(frm.inDays)
    End Sub

End Module
