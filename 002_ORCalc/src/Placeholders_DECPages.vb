' TEMPORARY placeholder: delete this file once the real class is written.
Public Class decpg1_Benchmarks
    Inherits MyForm
End Class
Public Class decpg4b_Occupancy
    Inherits MyForm
End Class
Public Class decpg6_Fuel_Consumption
    Inherits MyForm
End Class
Public Class dec_AC_Survey
    Inherits MyForm
End Class
Public Class Missingbenchmark
    Inherits Form
    Public strMissingName, strMissingOption, strFoundName, strFoundOption As String
End Class
