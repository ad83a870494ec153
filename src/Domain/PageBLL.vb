Namespace Cylaza.Mediware.CAS.Domain

    ' Classes that the MRD home page creates and does not call

    Public Class AppointmentBLL
    End Class

    Public Class ScheduleBLL
    End Class

    Public Class SpecialityBLL
    End Class

    Public Class SalutationBLL
    End Class

    Public Class Criteria
    End Class

End Namespace
