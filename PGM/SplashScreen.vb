''' <summary>
''' Shown by Form2_Load while loadprog reads the option file and the map.txt files. lblstatus
''' names the step, ProgressBar1 the progress within it and ProgressBar2 the whole load.
''' </summary>
Public Class SplashScreen

End Class
