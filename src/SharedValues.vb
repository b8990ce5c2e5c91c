''' <summary>
''' The sensor values that Form1, frmSpan, frmCal and frmOffset share, all in inches.
''' </summary>
Public Module SharedValues
    Public Range As Single
    Public Offset As Single
    Public InchesPerCount As Single
End Module
