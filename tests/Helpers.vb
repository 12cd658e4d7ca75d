Imports System.Reflection

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ''' <summary>
    ''' The main form as the program's My.Forms makes it, shown as the program shows it.
    ''' </summary>
    Function ShowMain() As frmMain
        Dim frm As frmMain = Global.DP60.My.MyProject.Forms.frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' A control or field that the form keeps Private, such as cmbSetBaudRate or data.
    ''' </summary>
    Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Const flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(owner), T)
        Return CType(owner.GetType().GetField(name, flags).GetValue(owner), T)
    End Function

    ''' <summary>
    ''' The bit code a Segment shows: bit i is set where panel A..H (i = 0..7) has the show colour.
    ''' </summary>
    Function Lit(ByVal seg As Segment) As Integer
        Dim code As Integer = 0
        For i As Integer = 0 To 7
            If seg.Controls("pnl" & Chr(65 + i)).BackColor = seg.ShowColor Then code = code Or (1 << i)
        Next
        Return code
    End Function
End Module
