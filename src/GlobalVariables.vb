''' <summary>
''' Shared values that Module1.Main reads and updates across its search passes: objective totals,
''' weight counts, step length, pass number.
''' </summary>
Public Module GlobalVariables
    Public Wbo As Double
    Public WbMax As Double
    Public n As Double
    Public h As Double
    Public r As Double
    Public r1 As Double
    Public Rad As Double
    Public VNeg As Double
    Public m As Integer
    Public p As Integer
    Public Mo As Integer
    Public nL As Double
    Public SurvivorIndex As Double
End Module
