Imports System.Configuration

''' <summary>
''' CFDI globals: the cadena original of the last sealed XML, and the CFDI and PAC settings
''' (PAC and SAT hosts, certificate folder, files and password, folder of the CFDI files, PAC password) read once
''' from the program's settings. Relative folders are taken from the program's folder.
''' </summary>
Partial Public Module NetVariables

    Public XmlCadenaOriginal As String = ""
    ' The PAC's stamping hosts (production, test), its cancellation host and the SAT status service.
    Public Glb_Host_Timbrado As String = ""
    Public Glb_Host_TimbradoPruebas As String = ""
    Public Glb_Host_Cancelacion As String = ""
    Public Glb_Url_ConsultaSat As String = ""

    Sub New()
        Dim base = AppDomain.CurrentDomain.BaseDirectory
        GlbRUTA_ARCHIVOS_SAT = IO.Path.Combine(base, If(ConfigurationManager.AppSettings("CfdiRutaArchivosSat"), "Sat"))
        Glb_URL_COMPROBANTES = IO.Path.Combine(base, If(ConfigurationManager.AppSettings("CfdiRutaComprobantes"), "Comprobantes"))
        Glb_Archivo_cer = If(ConfigurationManager.AppSettings("CfdiArchivoCer"), "")
        Glb_Archivo_key = If(ConfigurationManager.AppSettings("CfdiArchivoKey"), "")
        Glb_pass_Key = If(ConfigurationManager.AppSettings("CfdiPassKey"), "")
        Glb_pwd_PAC = If(ConfigurationManager.AppSettings("PacPwd"), "")
        Glb_Host_Timbrado = If(ConfigurationManager.AppSettings("PacHost"), "ws.comercio-digital.mx")
        Glb_Host_TimbradoPruebas = If(ConfigurationManager.AppSettings("PacHostPruebas"), "pruebas.comercio-digital.mx")
        Glb_Host_Cancelacion = If(ConfigurationManager.AppSettings("PacCancelaHost"), "https://cancela.comercio-digital.mx")
        Glb_Url_ConsultaSat = If(ConfigurationManager.AppSettings("SatConsultaUrl"), "https://consultaqr.facturaelectronica.sat.gob.mx/ConsultaCFDIService.svc")
    End Sub

End Module
