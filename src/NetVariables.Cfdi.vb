Imports System.Configuration

''' <summary>
''' CFDI globals: the cadena original of the last sealed XML, and the CFDI and PAC settings
''' (certificate folder, files and password, folder of the CFDI files, PAC password) read once
''' from the program's settings. Relative folders are taken from the program's folder.
''' </summary>
Partial Public Module NetVariables

    Public XmlCadenaOriginal As String = ""

    Sub New()
        Dim base = AppDomain.CurrentDomain.BaseDirectory
        GlbRUTA_ARCHIVOS_SAT = IO.Path.Combine(base, If(ConfigurationManager.AppSettings("CfdiRutaArchivosSat"), "Sat"))
        Glb_URL_COMPROBANTES = IO.Path.Combine(base, If(ConfigurationManager.AppSettings("CfdiRutaComprobantes"), "Comprobantes"))
        Glb_Archivo_cer = If(ConfigurationManager.AppSettings("CfdiArchivoCer"), "")
        Glb_Archivo_key = If(ConfigurationManager.AppSettings("CfdiArchivoKey"), "")
        Glb_pass_Key = If(ConfigurationManager.AppSettings("CfdiPassKey"), "")
        Glb_pwd_PAC = If(ConfigurationManager.AppSettings("PacPwd"), "")
    End Sub

End Module
