<?xml version="1.0" encoding="utf-8"?>
<!-- BelneNix: foglio di stile di visualizzazione della fattura elettronica semplificata (FSM10), scritto da
     AggiornaCSSPerVisualizzazioneXML come FSM_10.xsl accanto ai file XML. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" indent="yes"/>

  <xsl:template match="/">
    <html>
      <head>
        <title>Fattura elettronica semplificata</title>
        <style>
          body { font-family: Arial, sans-serif; font-size: 12px; color: #333; }
          h1 { font-size: 18px; } h2 { font-size: 14px; background: #e6e6e6; padding: 3px; }
          table { border-collapse: collapse; width: 100%; margin-bottom: 8px; }
          th, td { border: 1px solid #ccc; padding: 3px; text-align: left; vertical-align: top; }
          th { background: #f0f0f0; } td.n { text-align: right; }
        </style>
      </head>
      <body>
        <xsl:apply-templates select="/*/FatturaElettronicaHeader"/>
        <xsl:apply-templates select="/*/FatturaElettronicaBody"/>
      </body>
    </html>
  </xsl:template>

  <xsl:template match="FatturaElettronicaHeader">
    <h1>Fattura elettronica semplificata <xsl:value-of select="/*/@versione"/></h1>
    <table>
      <tr><th>Trasmittente</th><th>Progressivo invio</th><th>Formato</th><th>Codice destinatario</th><th>PEC destinatario</th></tr>
      <tr>
        <td><xsl:value-of select="DatiTrasmissione/IdTrasmittente/IdPaese"/><xsl:value-of select="DatiTrasmissione/IdTrasmittente/IdCodice"/></td>
        <td><xsl:value-of select="DatiTrasmissione/ProgressivoInvio"/></td>
        <td><xsl:value-of select="DatiTrasmissione/FormatoTrasmissione"/></td>
        <td><xsl:value-of select="DatiTrasmissione/CodiceDestinatario"/></td>
        <td><xsl:value-of select="DatiTrasmissione/PECDestinatario"/></td>
      </tr>
    </table>
    <table>
      <tr><th>Cedente / prestatore</th><th>Cessionario / committente</th></tr>
      <tr>
        <td>
          <b><xsl:value-of select="CedentePrestatore/Denominazione"/><xsl:value-of select="CedentePrestatore/Nome"/><xsl:text> </xsl:text><xsl:value-of select="CedentePrestatore/Cognome"/></b><br/>
          Partita IVA: <xsl:value-of select="CedentePrestatore/IdFiscaleIVA/IdPaese"/><xsl:value-of select="CedentePrestatore/IdFiscaleIVA/IdCodice"/><br/>
          <xsl:if test="CedentePrestatore/CodiceFiscale">Codice fiscale: <xsl:value-of select="CedentePrestatore/CodiceFiscale"/><br/></xsl:if>
          <xsl:apply-templates select="CedentePrestatore/Sede"/>
          Regime fiscale: <xsl:value-of select="CedentePrestatore/RegimeFiscale"/>
        </td>
        <td>
          <b><xsl:value-of select="CessionarioCommittente/AltriDatiIdentificativi/Denominazione"/><xsl:value-of select="CessionarioCommittente/AltriDatiIdentificativi/Nome"/><xsl:text> </xsl:text><xsl:value-of select="CessionarioCommittente/AltriDatiIdentificativi/Cognome"/></b><br/>
          <xsl:if test="CessionarioCommittente/IdentificativiFiscali/IdFiscaleIVA">Partita IVA: <xsl:value-of select="CessionarioCommittente/IdentificativiFiscali/IdFiscaleIVA/IdPaese"/><xsl:value-of select="CessionarioCommittente/IdentificativiFiscali/IdFiscaleIVA/IdCodice"/><br/></xsl:if>
          <xsl:if test="CessionarioCommittente/IdentificativiFiscali/CodiceFiscale">Codice fiscale: <xsl:value-of select="CessionarioCommittente/IdentificativiFiscali/CodiceFiscale"/><br/></xsl:if>
          <xsl:apply-templates select="CessionarioCommittente/AltriDatiIdentificativi/Sede"/>
        </td>
      </tr>
    </table>
  </xsl:template>

  <xsl:template match="Sede">
    <xsl:value-of select="Indirizzo"/><xsl:text> </xsl:text><xsl:value-of select="NumeroCivico"/><br/>
    <xsl:value-of select="CAP"/><xsl:text> </xsl:text><xsl:value-of select="Comune"/>
    <xsl:if test="Provincia"> (<xsl:value-of select="Provincia"/>)</xsl:if><xsl:text> </xsl:text><xsl:value-of select="Nazione"/><br/>
  </xsl:template>

  <xsl:template match="FatturaElettronicaBody">
    <xsl:variable name="d" select="DatiGenerali/DatiGeneraliDocumento"/>
    <h2>Documento <xsl:value-of select="$d/TipoDocumento"/> n. <xsl:value-of select="$d/Numero"/> del <xsl:value-of select="$d/Data"/> (<xsl:value-of select="$d/Divisa"/>)</h2>
    <xsl:if test="DatiGenerali/DatiFatturaRettificata">
      <p>Fattura rettificata: <xsl:value-of select="DatiGenerali/DatiFatturaRettificata/NumeroFR"/> del <xsl:value-of select="DatiGenerali/DatiFatturaRettificata/DataFR"/></p>
    </xsl:if>
    <table>
      <tr><th>Descrizione</th><th>Importo</th><th>Imposta</th><th>Aliquota %</th><th>Natura</th></tr>
      <xsl:for-each select="DatiBeniServizi">
        <tr>
          <td><xsl:value-of select="Descrizione"/></td>
          <td class="n"><xsl:value-of select="Importo"/></td>
          <td class="n"><xsl:value-of select="DatiIVA/Imposta"/></td>
          <td class="n"><xsl:value-of select="DatiIVA/Aliquota"/></td>
          <td><xsl:value-of select="Natura"/></td>
        </tr>
      </xsl:for-each>
    </table>
    <xsl:if test="Allegati">
      <table>
        <tr><th>Allegato</th><th>Formato</th><th>Descrizione</th></tr>
        <xsl:for-each select="Allegati">
          <tr><td><xsl:value-of select="NomeAttachment"/></td><td><xsl:value-of select="FormatoAttachment"/></td><td><xsl:value-of select="DescrizioneAttachment"/></td></tr>
        </xsl:for-each>
      </table>
    </xsl:if>
  </xsl:template>
</xsl:stylesheet>
