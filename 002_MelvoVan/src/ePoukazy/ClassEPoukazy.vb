' Sets a fixed group of values through ByRef parameters for the rest of the class to read back.
' The test flag picks one set of values. When test is False, the optional flag picks between two
' sets. Nothing is read from the inputs or validated.
Imports NLog
Imports OnBarcode.Barcode.BarcodeScanner
Imports RestSharp

Namespace ePoukazy
    Partial Public Class ClassEPoukazy


        ''' <summary>
        ''' Shared, so one logger serves every instance of the class.
        ''' </summary>
        Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()


        ''' <summary>
        ''' Each of the seven ByRef outputs is assigned on every path, so the caller's earlier
        ''' values are always replaced. lenka is read only when test is False.
        ''' </summary>
        Private Shared Sub Naplneni_IO_Udaju(ByRef idDokladu As String,
                                             ByRef uzivatel As String,
                                             ByRef passWord As String,
                                             ByRef suklSn As String,
                                             ByRef kodPracoviste As String,
                                             ByRef verzeDr As String,
                                             ByRef swKlienta As String,
                                             test As Boolean, Optional lenka As Boolean = False)

            If test Then
                idDokladu = "OU4NI67RB"
                uzivatel = "<TEST_USER_ID>"
                passWord = "<TEST_PASSWORD>"

                suklSn = "<TEST_CERTIFICATE_SN>"
                kodPracoviste = "<TEST_WORKPLACE_CODE>"

            Else
                idDokladu = "X5MFTBMAF"
                If lenka Then
                    uzivatel = "<USER_ID>"
                    passWord = "<PASSWORD>"

                    suklSn = "<CERTIFICATE_SN>"
                    kodPracoviste = "<WORKPLACE_CODE>"
                Else
                    uzivatel = "<USER_ID>"
                    passWord = ""

                    suklSn = "<CERTIFICATE_SN>"
                    kodPracoviste = "<WORKPLACE_CODE>"
                End If


            End If

            ' These two values are set after the If, so test and non-test calls get the same ones.
            verzeDr = "202311A"
            swKlienta = "QuadeDexsro"


        End Sub



    End Class

End Namespace
