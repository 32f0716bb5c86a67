''' <summary>
''' The main window: an MDI container whose children are frm_1_open_project and the screens that
''' its commands open.
''' </summary>
Public Class hazop_main

End Class
