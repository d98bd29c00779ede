<?xml version="1.0" encoding="utf-8"?>
<!-- BelneNix: foglio di stile di visualizzazione delle notifiche SdI (ricevuta di consegna, notifica di scarto,
     mancata consegna, esito committente, decorrenza termini, metadati), scritto da AggiornaCSSPerVisualizzazioneXML
     come RC_v1_1.xsl, NS_v1_1.xsl, MC_v1_1.xsl, NE_v1_0.xsl, DT_v1_0.xsl, MT_v1_1.xsl. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" indent="yes"/>

  <xsl:template match="/">
    <html>
      <head>
        <title><xsl:value-of select="local-name(/*)"/></title>
        <style>
          body { font-family: Arial, sans-serif; font-size: 12px; color: #333; }
          h1 { font-size: 18px; }
          table { border-collapse: collapse; width: 100%; }
          th, td { border: 1px solid #ccc; padding: 3px; text-align: left; vertical-align: top; }
          th { background: #f0f0f0; width: 35%; }
        </style>
      </head>
      <body>
        <h1>
          <xsl:choose>
            <xsl:when test="local-name(/*) = 'RicevutaConsegna'">Ricevuta di consegna</xsl:when>
            <xsl:when test="local-name(/*) = 'NotificaScarto'">Notifica di scarto</xsl:when>
            <xsl:when test="local-name(/*) = 'NotificaMancataConsegna'">Notifica di mancata consegna</xsl:when>
            <xsl:when test="local-name(/*) = 'NotificaEsito'">Notifica di esito</xsl:when>
            <xsl:when test="local-name(/*) = 'NotificaDecorrenzaTermini'">Notifica di decorrenza termini</xsl:when>
            <xsl:when test="local-name(/*) = 'AttestazioneTrasmissioneFattura'">Attestazione di avvenuta trasmissione</xsl:when>
            <xsl:when test="local-name(/*) = 'MetadatiInvioFile'">Metadati del file</xsl:when>
            <xsl:otherwise><xsl:value-of select="local-name(/*)"/></xsl:otherwise>
          </xsl:choose>
        </h1>
        <table>
          <xsl:apply-templates select="/*/*[local-name() != 'Signature']"/>
        </table>
      </body>
    </html>
  </xsl:template>

  <!-- Every element with text becomes a row named by its path below the root. -->
  <xsl:template match="*">
    <xsl:choose>
      <xsl:when test="*">
        <xsl:apply-templates select="*"/>
      </xsl:when>
      <xsl:otherwise>
        <tr>
          <th><xsl:for-each select="ancestor-or-self::*[position() &lt; last()]"><xsl:if test="position() &gt; 1"> / </xsl:if><xsl:value-of select="local-name()"/></xsl:for-each></th>
          <td><xsl:value-of select="."/></td>
        </tr>
      </xsl:otherwise>
    </xsl:choose>
  </xsl:template>
</xsl:stylesheet>
