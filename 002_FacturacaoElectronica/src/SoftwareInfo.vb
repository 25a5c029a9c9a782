' Builds the software block of a submission. SoftwareInfo pairs a SoftwareInfoDetail with a
' signature string supplied by the caller. SoftwareInfoDetail copies the product name, version and
' certificate number from the ChaveLocal record chosen by the EstamosEmTexte50 flag.
Imports Newtonsoft.Json

Public Class SoftwareInfo

    Public Property softwareInfoDetail As SoftwareInfoDetail
    Public Property jwsSoftwareSignature As String

    Shared Function CRIAR1(ByVal EstamosEmTexte50 As Boolean, ByVal AssinaturaDoSoftware50 As String) As SoftwareInfo

        Dim myfile As New SoftwareInfo

        myfile.softwareInfoDetail = SoftwareInfoDetail.CRIAR1(EstamosEmTexte50)
        ' Stored as given; no signing or checking happens here, so the caller must produce the
        ' signature for the same flag.
        myfile.jwsSoftwareSignature = AssinaturaDoSoftware50

        Return myfile
    End Function

End Class

Public Class SoftwareInfoDetail
    Public Property productId As String
    Public Property productVersion As String
    Public Property softwareValidationNumber As String

    Shared Function CRIAR1(ByVal EstamosEmTexte50 As Boolean) As SoftwareInfoDetail

        Dim CHAVE_LOCALMENTE As New ChaveLocal
        ' The record returned here replaces the empty one created on the line above.
        CHAVE_LOCALMENTE = ChaveLocal.SELECCIONAR_DADOS_DA_FE1(EstamosEmTexte50)

        Dim myfile As New SoftwareInfoDetail

        myfile.productId = CHAVE_LOCALMENTE.NomeDoAplicativo
        myfile.productVersion = CHAVE_LOCALMENTE.VersaoDoAplicativo
        myfile.softwareValidationNumber = CHAVE_LOCALMENTE.NumeroCertificado

        Return myfile

    End Function

End Class
