<?xml version="1.0" encoding="UTF-8"?>
<!-- Cadena original of a CFDI 4.0, in its plainest working form: the attributes of the nodes
     that CFDI_x4 writes, in the SAT's order, each as "|value" (whitespace collapsed), between
     "||" and "||". Complements (Pagos 2.0, Carta Porte 2.0 and the others) contribute every
     attribute of every node in document order; the TimbreFiscalDigital takes no part. -->
<xsl:stylesheet version="2.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform"
    xmlns:cfdi="http://www.sat.gob.mx/cfd/4" xmlns:tfd="http://www.sat.gob.mx/TimbreFiscalDigital">
  <xsl:output method="text" version="1.0" encoding="UTF-8" indent="no"/>

  <xsl:template name="A">
    <xsl:param name="v"/>
    <xsl:if test="$v"><xsl:value-of select="concat('|', normalize-space($v))"/></xsl:if>
  </xsl:template>

  <xsl:template match="/">|<xsl:apply-templates select="/cfdi:Comprobante"/>||</xsl:template>

  <xsl:template match="cfdi:Comprobante">
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Version"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Serie"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Folio"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Fecha"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@FormaPago"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@NoCertificado"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@CondicionesDePago"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@SubTotal"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Descuento"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Moneda"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@TipoCambio"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Total"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@TipoDeComprobante"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Exportacion"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@MetodoPago"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@LugarExpedicion"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Confirmacion"/></xsl:call-template>
    <xsl:apply-templates select="cfdi:InformacionGlobal"/>
    <xsl:apply-templates select="cfdi:CfdiRelacionados"/>
    <xsl:apply-templates select="cfdi:Emisor"/>
    <xsl:apply-templates select="cfdi:Receptor"/>
    <xsl:apply-templates select="cfdi:Conceptos/cfdi:Concepto"/>
    <xsl:apply-templates select="cfdi:Impuestos"/>
    <xsl:for-each select="cfdi:Complemento/*[not(self::tfd:TimbreFiscalDigital)]">
      <xsl:call-template name="Todo"/>
    </xsl:for-each>
  </xsl:template>

  <!-- Any node: its attributes in document order, then its child elements. -->
  <xsl:template name="Todo">
    <xsl:for-each select="@*[local-name() != 'schemaLocation']">
      <xsl:call-template name="A"><xsl:with-param name="v" select="."/></xsl:call-template>
    </xsl:for-each>
    <xsl:for-each select="*"><xsl:call-template name="Todo"/></xsl:for-each>
  </xsl:template>

  <xsl:template match="cfdi:InformacionGlobal | cfdi:Emisor | cfdi:CfdiRelacionados | cfdi:Receptor">
    <xsl:call-template name="Todo"/>
  </xsl:template>

  <xsl:template match="cfdi:Concepto">
    <xsl:call-template name="A"><xsl:with-param name="v" select="@ClaveProdServ"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@NoIdentificacion"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Cantidad"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@ClaveUnidad"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Unidad"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Descripcion"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@ValorUnitario"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Importe"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@Descuento"/></xsl:call-template>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@ObjetoImp"/></xsl:call-template>
    <xsl:for-each select="cfdi:Impuestos/cfdi:Traslados/cfdi:Traslado | cfdi:Impuestos/cfdi:Retenciones/cfdi:Retencion">
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Base"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Impuesto"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@TipoFactor"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@TasaOCuota"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Importe"/></xsl:call-template>
    </xsl:for-each>
    <xsl:for-each select="cfdi:ACuentaTerceros | cfdi:InformacionAduanera | cfdi:CuentaPredial | cfdi:ComplementoConcepto">
      <xsl:call-template name="Todo"/>
    </xsl:for-each>
  </xsl:template>

  <xsl:template match="cfdi:Impuestos">
    <xsl:for-each select="cfdi:Retenciones/cfdi:Retencion">
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Impuesto"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Importe"/></xsl:call-template>
    </xsl:for-each>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@TotalImpuestosRetenidos"/></xsl:call-template>
    <xsl:for-each select="cfdi:Traslados/cfdi:Traslado">
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Base"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Impuesto"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@TipoFactor"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@TasaOCuota"/></xsl:call-template>
      <xsl:call-template name="A"><xsl:with-param name="v" select="@Importe"/></xsl:call-template>
    </xsl:for-each>
    <xsl:call-template name="A"><xsl:with-param name="v" select="@TotalImpuestosTrasladados"/></xsl:call-template>
  </xsl:template>
</xsl:stylesheet>
