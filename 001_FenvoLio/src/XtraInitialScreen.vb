''' <summary>
''' The first screen in the main form's pnlParent: title, a hint and the application bulletin
''' buttons (their Click handlers are the main form's btnCSPAEB_Click / btnP510AEB_Click).
''' </summary>
Public Class XtraInitialScreen

End Class
