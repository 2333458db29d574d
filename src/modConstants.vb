''' <summary>
''' Shared background colours; ApplyColors paints NSBC onto a form's input boxes.
''' </summary>
Module modConstants
    Public SBC As Color = Color.FromKnownColor(KnownColor.Info)
    Public NSBC As Color = Color.White
End Module
