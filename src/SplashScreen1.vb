''' <summary>
''' Shown while the main window starts: Start's Load moves Prog through the start-up steps and
''' Fill_Tables sets it to 7, 8 and 9 while the tables load.
''' </summary>
Public Class SplashScreen1

End Class
