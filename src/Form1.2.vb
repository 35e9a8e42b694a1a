Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field is Public, unlike the Friend fields around it, so code outside this assembly can
    ''' reach it; renaming it or changing its type can break such callers.
    ''' </summary>
    Public WithEvents ImageList2 As System.Windows.Forms.ImageList
End Class
