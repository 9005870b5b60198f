' Adds a public button field to the partial Form1 class.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Form1 methods bind to this button's events with Handles clauses.
    ''' </summary>
    Public WithEvents Button6 As System.Windows.Forms.Button

End Class
