<?xml version="1.0" encoding="utf-8"?>
<!-- BelneNix: foglio di stile di visualizzazione della fattura elettronica (FatturaPA 1.2 FPA12 / FPR12 e 1.1 SDI11).
     AggiornaCSSPerVisualizzazioneXML lo scrive accanto ai file XML con i nomi che la loro istruzione
     xml-stylesheet richiama (fatturaPA_v1_2_1.xsl, fatturaordinaria_v1_2_1.xsl, fatturaPA_v1_1.xsl). -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" indent="yes"/>

  <xsl:template match="/">
    <html>
      <head>
        <title>Fattura elettronica</title>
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
    <h1>Fattura elettronica <xsl:value-of select="/*/@versione"/></h1>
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
        <td><xsl:apply-templates select="CedentePrestatore" mode="soggetto"/>
          <xsl:if test="CedentePrestatore/DatiAnagrafici/RegimeFiscale">Regime fiscale: <xsl:value-of select="CedentePrestatore/DatiAnagrafici/RegimeFiscale"/><br/></xsl:if>
          <xsl:if test="CedentePrestatore/IscrizioneREA">REA: <xsl:value-of select="CedentePrestatore/IscrizioneREA/Ufficio"/>-<xsl:value-of select="CedentePrestatore/IscrizioneREA/NumeroREA"/><br/></xsl:if>
          <xsl:value-of select="CedentePrestatore/Contatti/Telefono"/><xsl:text> </xsl:text><xsl:value-of select="CedentePrestatore/Contatti/Email"/>
        </td>
        <td><xsl:apply-templates select="CessionarioCommittente" mode="soggetto"/></td>
      </tr>
    </table>
  </xsl:template>

  <xsl:template match="*" mode="soggetto">
    <b>
      <xsl:value-of select="DatiAnagrafici/Anagrafica/Denominazione"/>
      <xsl:value-of select="DatiAnagrafici/Anagrafica/Nome"/><xsl:text> </xsl:text><xsl:value-of select="DatiAnagrafici/Anagrafica/Cognome"/>
    </b><br/>
    <xsl:if test="DatiAnagrafici/IdFiscaleIVA">Partita IVA: <xsl:value-of select="DatiAnagrafici/IdFiscaleIVA/IdPaese"/><xsl:value-of select="DatiAnagrafici/IdFiscaleIVA/IdCodice"/><br/></xsl:if>
    <xsl:if test="DatiAnagrafici/CodiceFiscale">Codice fiscale: <xsl:value-of select="DatiAnagrafici/CodiceFiscale"/><br/></xsl:if>
    <xsl:value-of select="Sede/Indirizzo"/><xsl:text> </xsl:text><xsl:value-of select="Sede/NumeroCivico"/><br/>
    <xsl:value-of select="Sede/CAP"/><xsl:text> </xsl:text><xsl:value-of select="Sede/Comune"/>
    <xsl:if test="Sede/Provincia"> (<xsl:value-of select="Sede/Provincia"/>)</xsl:if><xsl:text> </xsl:text><xsl:value-of select="Sede/Nazione"/><br/>
  </xsl:template>

  <xsl:template match="FatturaElettronicaBody">
    <xsl:variable name="d" select="DatiGenerali/DatiGeneraliDocumento"/>
    <h2>Documento <xsl:value-of select="$d/TipoDocumento"/> n. <xsl:value-of select="$d/Numero"/> del <xsl:value-of select="$d/Data"/></h2>
    <table>
      <tr><th>Divisa</th><th>Importo totale documento</th><th>Arrotondamento</th><th>Causale</th></tr>
      <tr>
        <td><xsl:value-of select="$d/Divisa"/></td>
        <td class="n"><xsl:value-of select="$d/ImportoTotaleDocumento"/></td>
        <td class="n"><xsl:value-of select="$d/Arrotondamento"/></td>
        <td><xsl:for-each select="$d/Causale"><xsl:value-of select="."/><br/></xsl:for-each></td>
      </tr>
    </table>
    <xsl:if test="$d/DatiRitenuta or $d/DatiBollo or $d/DatiCassaPrevidenziale or $d/ScontoMaggiorazione">
      <table>
        <tr><th>Dati</th><th>Valori</th></tr>
        <xsl:for-each select="$d/DatiRitenuta | $d/DatiBollo | $d/DatiCassaPrevidenziale | $d/ScontoMaggiorazione">
          <tr><td><xsl:value-of select="local-name()"/></td>
            <td><xsl:for-each select="*"><xsl:value-of select="local-name()"/>: <xsl:value-of select="."/><xsl:text>  </xsl:text></xsl:for-each></td></tr>
        </xsl:for-each>
      </table>
    </xsl:if>
    <xsl:if test="DatiGenerali/*[local-name() != 'DatiGeneraliDocumento']">
      <table>
        <tr><th>Documenti collegati</th><th>Id documento</th><th>Data</th><th>Righe</th><th>Commessa / CUP / CIG</th></tr>
        <xsl:for-each select="DatiGenerali/*[local-name() != 'DatiGeneraliDocumento']">
          <tr>
            <td><xsl:value-of select="local-name()"/></td>
            <td><xsl:value-of select="IdDocumento"/><xsl:value-of select="NumeroDDT"/></td>
            <td><xsl:value-of select="Data"/><xsl:value-of select="DataDDT"/></td>
            <td><xsl:for-each select="RiferimentoNumeroLinea"><xsl:value-of select="."/><xsl:text> </xsl:text></xsl:for-each></td>
            <td><xsl:value-of select="CodiceCommessaConvenzione"/><xsl:text> </xsl:text><xsl:value-of select="CodiceCUP"/><xsl:text> </xsl:text><xsl:value-of select="CodiceCIG"/></td>
          </tr>
        </xsl:for-each>
      </table>
    </xsl:if>
    <table>
      <tr><th>N.</th><th>Codice</th><th>Descrizione</th><th>Quantit&#224;</th><th>U.M.</th><th>Prezzo unitario</th><th>Sconto</th><th>Prezzo totale</th><th>IVA %</th><th>Natura</th></tr>
      <xsl:for-each select="DatiBeniServizi/DettaglioLinee">
        <tr>
          <td><xsl:value-of select="NumeroLinea"/></td>
          <td><xsl:for-each select="CodiceArticolo"><xsl:value-of select="CodiceValore"/><xsl:text> </xsl:text></xsl:for-each></td>
          <td><xsl:value-of select="Descrizione"/></td>
          <td class="n"><xsl:value-of select="Quantita"/></td>
          <td><xsl:value-of select="UnitaMisura"/></td>
          <td class="n"><xsl:value-of select="PrezzoUnitario"/></td>
          <td class="n"><xsl:for-each select="ScontoMaggiorazione"><xsl:value-of select="Tipo"/><xsl:text> </xsl:text><xsl:value-of select="Percentuale"/><xsl:value-of select="Importo"/><xsl:text> </xsl:text></xsl:for-each></td>
          <td class="n"><xsl:value-of select="PrezzoTotale"/></td>
          <td class="n"><xsl:value-of select="AliquotaIVA"/></td>
          <td><xsl:value-of select="Natura"/></td>
        </tr>
      </xsl:for-each>
    </table>
    <table>
      <tr><th>Riepilogo IVA %</th><th>Natura</th><th>Imponibile</th><th>Imposta</th><th>Esigibilit&#224;</th><th>Riferimento normativo</th></tr>
      <xsl:for-each select="DatiBeniServizi/DatiRiepilogo">
        <tr>
          <td class="n"><xsl:value-of select="AliquotaIVA"/></td>
          <td><xsl:value-of select="Natura"/></td>
          <td class="n"><xsl:value-of select="ImponibileImporto"/></td>
          <td class="n"><xsl:value-of select="Imposta"/></td>
          <td><xsl:value-of select="EsigibilitaIVA"/></td>
          <td><xsl:value-of select="RiferimentoNormativo"/></td>
        </tr>
      </xsl:for-each>
    </table>
    <xsl:if test="DatiPagamento">
      <table>
        <tr><th>Condizioni</th><th>Modalit&#224;</th><th>Scadenza</th><th>Importo</th><th>Istituto / IBAN</th></tr>
        <xsl:for-each select="DatiPagamento/DettaglioPagamento">
          <tr>
            <td><xsl:value-of select="../CondizioniPagamento"/></td>
            <td><xsl:value-of select="ModalitaPagamento"/></td>
            <td><xsl:value-of select="DataScadenzaPagamento"/></td>
            <td class="n"><xsl:value-of select="ImportoPagamento"/></td>
            <td><xsl:value-of select="IstitutoFinanziario"/><xsl:text> </xsl:text><xsl:value-of select="IBAN"/></td>
          </tr>
        </xsl:for-each>
      </table>
    </xsl:if>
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
