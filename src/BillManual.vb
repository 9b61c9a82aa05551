''' <summary>
''' Declares the BillManual form class; this file gives it no members.
''' </summary>
Public Class BillManual

End Class
