' Shows, side by side, the machine identifiers read now and those read through a database
' connection, so that a mismatch can be seen field by field. On load, one routine fills the boxes
' ending in Real from a LicencaFisica built with no arguments, and another fills the boxes ending
' in Guardado from a LicencaFisica built with the connection string. PINTAR then compares each
' Guardado and Real pair of text boxes and colours them. The form state shared between the
' routines is only the text boxes' contents, so PINTAR depends on both fill routines having run
' first.
Imports Torvalor.JalviZa

Public Class FrmDetalheErroMAC
    Private Sub BUSCAR_DADOS_DA_MAQUINA()
        '///////////////BUSCAR_DADOS_DA_MAQUINA
        Dim dadosDaMaquina As New Torvalor.JalviZa.LicencaFisica()
        textoSerialUuIdReal.Text = dadosDaMaquina.UUID
        textoSerialPlacaMaeReal.Text = dadosDaMaquina.SerialPlacaMae
        textoSerialHdReal.Text = dadosDaMaquina.SerialHD
        textoSerialNomePcReal.Text = dadosDaMaquina.NomeComputador
        textoSerialBiosReal.Text = dadosDaMaquina.SerialBIOS
        textoSerialCpuReal.Text = dadosDaMaquina.SerialProcessado
        '///////////////BUSCAR_DADOS_DA_MAQUINA
        Dim str As String = ""
        ' Each MAC is written on its own line, and every line, the last included, ends with
        ' vbCrLf. An empty MAC list leaves the box empty.
        For Each mac As EnderecoMAC In dadosDaMaquina.EnderecosMAC
            str &= mac.EnderecoBruto & vbCrLf
        Next
        textoMacsReal.Text = str
    End Sub
    Private Sub BUSCAR_DADOS_DA_BD()
        ' Same reading as BUSCAR_DADOS_DA_MAQUINA, but this object is built from the connection
        ' string that Navegacao returns, and its values go to the Guardado boxes.
        Dim dadosDaMaquina As New Torvalor.JalviZa.LicencaFisica(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        textoSerialUuIdGuardado.Text = dadosDaMaquina.UUID
        textoSerialPlacaMaeGuardado.Text = dadosDaMaquina.SerialPlacaMae
        textoSerialHdGuardado.Text = dadosDaMaquina.SerialHD
        textoSerialNomePcGuardado.Text = dadosDaMaquina.NomeComputador
        textoSerialBiosGuardado.Text = dadosDaMaquina.SerialBIOS
        textoSerialCpuGuardado.Text = dadosDaMaquina.SerialProcessado
        Dim str As String = ""
        For Each mac As EnderecoMAC In dadosDaMaquina.EnderecosMAC
            str &= mac.EnderecoBruto & vbCrLf
        Next
        textoMacsGuardado.Text = str
    End Sub
    ''' <summary>
    ''' Order matters here: PINTAR reads the texts both fill routines wrote, so calling it before
    ''' them would compare unfilled boxes.
    ''' </summary>
    Private Sub FrmDetalheErroMAC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BUSCAR_DADOS_DA_MAQUINA()
        BUSCAR_DADOS_DA_BD()
        PINTAR()
    End Sub

    Private Sub PINTAR()
        ' Both boxes of a pair always get the same colour: green when the two texts are equal, red
        ' otherwise. Two empty texts count as equal, so a field missing on both sides still shows
        ' green.
        Dim eg1 As Boolean = textoSerialCpuGuardado.Text = textoSerialCpuReal.Text
        If eg1 Then
            textoSerialCpuGuardado.ForeColor = Color.Green
            textoSerialCpuReal.ForeColor = Color.Green
        Else
            textoSerialCpuGuardado.ForeColor = Color.Red
            textoSerialCpuReal.ForeColor = Color.Red
        End If
        Dim eg2 As Boolean = textoSerialBiosGuardado.Text = textoSerialBiosReal.Text
        If eg2 Then
            textoSerialBiosGuardado.ForeColor = Color.Green
            textoSerialBiosReal.ForeColor = Color.Green
        Else
            textoSerialBiosGuardado.ForeColor = Color.Red
            textoSerialBiosReal.ForeColor = Color.Red
        End If
        Dim eg3 As Boolean = textoSerialNomePcGuardado.Text = textoSerialNomePcReal.Text
        If eg3 Then
            textoSerialNomePcGuardado.ForeColor = Color.Green
            textoSerialNomePcReal.ForeColor = Color.Green
        Else
            textoSerialNomePcGuardado.ForeColor = Color.Red
            textoSerialNomePcReal.ForeColor = Color.Red
        End If
        Dim eg4 As Boolean = textoSerialHdGuardado.Text = textoSerialHdReal.Text
        If eg4 Then
            textoSerialHdGuardado.ForeColor = Color.Green
            textoSerialHdReal.ForeColor = Color.Green
        Else
            textoSerialHdGuardado.ForeColor = Color.Red
            textoSerialHdReal.ForeColor = Color.Red
        End If
        Dim eg5 As Boolean = textoSerialUuIdGuardado.Text = textoSerialUuIdReal.Text
        If eg5 Then
            textoSerialUuIdGuardado.ForeColor = Color.Green
            textoSerialUuIdReal.ForeColor = Color.Green
        Else
            textoSerialUuIdGuardado.ForeColor = Color.Red
            textoSerialUuIdReal.ForeColor = Color.Red
        End If
        ' Only these six serial pairs are coloured. The two MAC boxes are never compared, so a MAC
        ' difference shows no red or green.
        Dim eg6 As Boolean = textoSerialPlacaMaeGuardado.Text = textoSerialPlacaMaeReal.Text
        If eg6 Then
            textoSerialPlacaMaeGuardado.ForeColor = Color.Green
            textoSerialPlacaMaeReal.ForeColor = Color.Green
        Else
            textoSerialPlacaMaeGuardado.ForeColor = Color.Red
            textoSerialPlacaMaeReal.ForeColor = Color.Red
        End If

    End Sub
End Class
