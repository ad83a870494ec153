Namespace Cylaza.Mediware.CAS.Domain

    Public Class PatientBLL

        ''' <summary>
        ''' PatientNumberConvert - the stored form of a typed patient number: upper case, zero padded to 10 characters
        ''' </summary>
        Public Function PatientNumberConvert(ByVal sPtNo As String) As String
            Return sPtNo.Trim.ToUpper.PadLeft(10, "0"c)
        End Function

    End Class

End Namespace
