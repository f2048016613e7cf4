''' <summary>
''' Declares a public class with no members, so instances carry only the behavior inherited from
''' Object.
''' </summary>
Public Class PanelLayoutNew

End Class
