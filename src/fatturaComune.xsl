<?xml version="1.0" encoding="utf-8"?>
<!-- Shared layout of the pages frmViewer renders: fatturaOrdinaria_v1.2.1.xsl, fatturaPA_v1.2.1.xsl,
     fatturaSemplificata_v1.0.xsl, sdipecstyle.xsl, RC_v1.1.xsl, NS_v1.1.xsl, MC_v1.1.xsl and NE_v1.0.xsl
     import it and set $titolo. Element names from the public FatturaPA (1.2, simplified 1.0) and SDI
     message specifications: the root element is matched whatever its namespace, its children are unqualified. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" indent="yes"/>
  <xsl:variable name="titolo" select="'Documento'"/>

  <xsl:template match="/">
    <!-- No head element: the html writer would add a META naming the StringWriter's utf-16, which
         misleads the PDF converter; the parser puts meta, title and style in the head by itself. -->
    <html>
      <meta http-equiv="Content-Type" content="text/html; charset=utf-8"/>
      <title><xsl:value-of select="$titolo"/></title>
      <style>
        body, th, td { font-family: Arial, sans-serif; font-size: 10pt; }
        h1 { font-size: 14pt; } h2 { font-size: 12pt; border-bottom: 1px solid #888; } h3 { font-size: 10pt; }
        table { border-collapse: collapse; width: 100%; margin-bottom: 8px; }
        th, td { border: 1px solid #bbb; padding: 3px; text-align: left; vertical-align: top; }
        th { background: #eee; }
        .n { text-align: right; }
      </style>
      <body>
        <h1><xsl:value-of select="$titolo"/></h1>
        <xsl:apply-templates select="*/FatturaElettronicaHeader | */FatturaElettronicaBody"/>
        <xsl:if test="not(*/FatturaElettronicaHeader)">
          <table><xsl:apply-templates select="*/*" mode="campo"/></table>
        </xsl:if>
      </body>
    </html>
  </xsl:template>

  <!-- Invoice: parties and transmission data -->
  <xsl:template match="FatturaElettronicaHeader">
    <table>
      <tr><th>Cedente / prestatore</th><th>Cessionario / committente</th></tr>
      <tr>
        <td><xsl:apply-templates select="CedentePrestatore"/></td>
        <td><xsl:apply-templates select="CessionarioCommittente"/></td>
      </tr>
    </table>
    <xsl:for-each select="DatiTrasmissione">
      <p>Progressivo invio: <xsl:value-of select="ProgressivoInvio"/>
        - Codice destinatario: <xsl:value-of select="CodiceDestinatario"/>
        <xsl:if test="PECDestinatario"> - PEC destinatario: <xsl:value-of select="PECDestinatario"/></xsl:if></p>
    </xsl:for-each>
  </xsl:template>

  <xsl:template match="CedentePrestatore | CessionarioCommittente">
    <xsl:for-each select="DatiAnagrafici/Anagrafica | AltriDatiIdentificativi | self::*[Denominazione or Cognome]">
      <b><xsl:value-of select="Denominazione"/><xsl:value-of select="concat(Nome, ' ', Cognome)"/></b><br/>
    </xsl:for-each>
    <xsl:for-each select="(DatiAnagrafici | IdentificativiFiscali | .)/IdFiscaleIVA">
      Partita IVA: <xsl:value-of select="concat(IdPaese, IdCodice)"/><br/>
    </xsl:for-each>
    <xsl:for-each select="(DatiAnagrafici | IdentificativiFiscali | .)/CodiceFiscale">
      Codice fiscale: <xsl:value-of select="."/><br/>
    </xsl:for-each>
    <xsl:for-each select="(. | AltriDatiIdentificativi)/Sede">
      <xsl:value-of select="concat(Indirizzo, ' ', NumeroCivico)"/><br/>
      <xsl:value-of select="concat(CAP, ' ', Comune, ' ', Provincia, ' ', Nazione)"/><br/>
    </xsl:for-each>
    <xsl:for-each select="(DatiAnagrafici | .)/RegimeFiscale">
      Regime fiscale: <xsl:value-of select="."/>
    </xsl:for-each>
  </xsl:template>

  <!-- Invoice: one section for each body -->
  <xsl:template match="FatturaElettronicaBody">
    <xsl:for-each select="DatiGenerali/DatiGeneraliDocumento">
      <h2>Documento <xsl:value-of select="TipoDocumento"/> n. <xsl:value-of select="Numero"/> del <xsl:value-of select="Data"/></h2>
      <p>Divisa: <xsl:value-of select="Divisa"/>
        <xsl:if test="ImportoTotaleDocumento"> - Totale documento: <b><xsl:value-of select="ImportoTotaleDocumento"/></b></xsl:if></p>
      <xsl:for-each select="Causale"><p><xsl:value-of select="."/></p></xsl:for-each>
    </xsl:for-each>
    <xsl:choose>
      <xsl:when test="DatiBeniServizi/Importo">
        <table>
          <tr><th>Descrizione</th><th>Importo</th><th>IVA %</th><th>Imposta</th><th>Natura</th></tr>
          <xsl:for-each select="DatiBeniServizi">
            <tr><td><xsl:value-of select="Descrizione"/></td><td class="n"><xsl:value-of select="Importo"/></td>
              <td class="n"><xsl:value-of select="DatiIVA/Aliquota"/></td><td class="n"><xsl:value-of select="DatiIVA/Imposta"/></td>
              <td><xsl:value-of select="Natura"/></td></tr>
          </xsl:for-each>
          <tr><th>Totale</th><th class="n"><xsl:value-of select="format-number(sum(DatiBeniServizi/Importo), '0.00')"/></th><th colspan="3"/></tr>
        </table>
      </xsl:when>
      <xsl:otherwise>
        <table>
          <tr><th>N.</th><th>Descrizione</th><th>Quantità</th><th>U.M.</th><th>Prezzo unitario</th><th>Prezzo totale</th><th>IVA %</th></tr>
          <xsl:for-each select="DatiBeniServizi/DettaglioLinee">
            <tr><td><xsl:value-of select="NumeroLinea"/></td><td><xsl:value-of select="Descrizione"/></td>
              <td class="n"><xsl:value-of select="Quantita"/></td><td><xsl:value-of select="UnitaMisura"/></td>
              <td class="n"><xsl:value-of select="PrezzoUnitario"/></td><td class="n"><xsl:value-of select="PrezzoTotale"/></td>
              <td class="n"><xsl:value-of select="AliquotaIVA"/><xsl:if test="Natura"> (<xsl:value-of select="Natura"/>)</xsl:if></td></tr>
          </xsl:for-each>
        </table>
        <h3>Riepilogo IVA</h3>
        <table>
          <tr><th>IVA %</th><th>Natura</th><th>Imponibile</th><th>Imposta</th><th>Esigibilità</th></tr>
          <xsl:for-each select="DatiBeniServizi/DatiRiepilogo">
            <tr><td class="n"><xsl:value-of select="AliquotaIVA"/></td><td><xsl:value-of select="Natura"/></td>
              <td class="n"><xsl:value-of select="ImponibileImporto"/></td><td class="n"><xsl:value-of select="Imposta"/></td>
              <td><xsl:value-of select="EsigibilitaIVA"/></td></tr>
          </xsl:for-each>
        </table>
      </xsl:otherwise>
    </xsl:choose>
    <xsl:for-each select="DatiPagamento">
      <h3>Pagamento <xsl:value-of select="CondizioniPagamento"/></h3>
      <table>
        <tr><th>Modalità</th><th>Scadenza</th><th>Importo</th><th>IBAN</th></tr>
        <xsl:for-each select="DettaglioPagamento">
          <tr><td><xsl:value-of select="ModalitaPagamento"/></td><td><xsl:value-of select="DataScadenzaPagamento"/></td>
            <td class="n"><xsl:value-of select="ImportoPagamento"/></td><td><xsl:value-of select="IBAN"/></td></tr>
        </xsl:for-each>
      </table>
    </xsl:for-each>
    <xsl:if test="Allegati">
      <h3>Allegati</h3>
      <ul>
        <xsl:for-each select="Allegati">
          <li><xsl:value-of select="NomeAttachment"/><xsl:if test="DescrizioneAttachment"> - <xsl:value-of select="DescrizioneAttachment"/></xsl:if></li>
        </xsl:for-each>
      </ul>
    </xsl:if>
  </xsl:template>

  <!-- SDI receipts and notices: one row for each field, nested groups under their own heading -->
  <xsl:template match="*" mode="campo">
    <tr><th><xsl:value-of select="local-name()"/></th><td><xsl:value-of select="."/></td></tr>
  </xsl:template>

  <xsl:template match="*[*]" mode="campo">
    <tr><th colspan="2"><xsl:value-of select="local-name()"/></th></tr>
    <xsl:apply-templates select="*" mode="campo"/>
  </xsl:template>

  <xsl:template match="*[local-name() = 'Signature']" mode="campo" priority="1"/>

  <xsl:template match="ListaErrori" mode="campo" priority="1">
    <tr><th>Errori</th><td>
      <table>
        <tr><th>Codice</th><th>Descrizione</th><th>Suggerimento</th></tr>
        <xsl:for-each select="Errore">
          <tr><td><xsl:value-of select="Codice"/></td><td><xsl:value-of select="Descrizione"/></td><td><xsl:value-of select="Suggerimento"/></td></tr>
        </xsl:for-each>
      </table>
    </td></tr>
  </xsl:template>

  <xsl:template match="Esito" mode="campo">
    <tr><th>Esito</th><td><b><xsl:value-of select="."/>
      <xsl:if test=". = 'EC01'"> - accettata</xsl:if><xsl:if test=". = 'EC02'"> - rifiutata</xsl:if></b></td></tr>
  </xsl:template>
</xsl:stylesheet>
