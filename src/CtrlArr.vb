''' <summary>Index of a control in the array that stands for a VB6 control array.</summary>
Public Class CtrlArr
    Public Shared Function GetIndex(ctrl As Object, arr As Array) As Integer
        Return Array.IndexOf(arr, ctrl)
    End Function
End Class

''' <summary>
''' One record of the draw log (Sltmain's LogFileWrite, FilePut at the draw number): DRX1 "1" for a
''' used slot, DR2 the result (1-16, 99 a miss), DR3-DR5 the three symbols, DR6 the date and time,
''' DR7 "R" and DR8 the pattern for a reach.
''' </summary>
Public Structure RTDATA
    <VBFixedString(1)> Public DRX1 As String
    <VBFixedString(2)> Public DR2 As String
    <VBFixedString(2)> Public DR3 As String
    <VBFixedString(2)> Public DR4 As String
    <VBFixedString(2)> Public DR5 As String
    <VBFixedString(17)> Public DR6 As String
    <VBFixedString(1)> Public DR7 As String
    <VBFixedString(2)> Public DR8 As String
End Structure
