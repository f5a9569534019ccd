''' <summary>
''' A public class declared with no fields, properties or methods.
''' </summary>
Public Class clsDataLogging

End Class
