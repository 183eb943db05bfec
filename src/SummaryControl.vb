''' <summary>
''' Declares the public SummaryControl class, whose body here adds no members or behavior.
''' </summary>
Public Class SummaryControl


End Class
