''' <summary>
''' Child controls and layout come from the designer-generated partial class.
''' </summary>
Public Class SummaryControl

End Class
