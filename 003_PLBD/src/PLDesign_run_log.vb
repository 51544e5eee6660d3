''' <summary>
''' Progress window of the beam design run: Form1 adds one line per step to ListBox1.
''' </summary>
Public Class PLDesign_run_log

End Class
