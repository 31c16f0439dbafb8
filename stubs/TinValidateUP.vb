' STAND-IN for TinValidateUP, the tax department's TIN validation library, which can't be had.
' A TIN is valid when it has 11 digits and starts with the state code 09.
Namespace Global.TinValidateUP

    Public Class ValidTinUP
        Public Function ValidTin(ByVal Tin As String) As Boolean
            Return Tin IsNot Nothing AndAlso Text.RegularExpressions.Regex.IsMatch(Tin, "^09[0-9]{9}$")
        End Function
    End Class

End Namespace
