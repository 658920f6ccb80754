Public Class WaitForm1
End Class
