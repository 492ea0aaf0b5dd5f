Partial Public Class Form1
    '												    Enmy |*|
    Inherits System.Windows.Forms.Form

    '    ***** Shot *****
    '    ***** *JikiShot1_1 *****

    '    ***** Lock1_1 *****

    '***** Teki1_1 *****

    '*****

    '*****
    '*****

End Class
