<?xml version="1.0" encoding="utf-8"?>
<!-- The SDI-version page of frmViewer: the layout is in fatturaComune.xsl. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:import href="fatturaComune.xsl"/>
  <xsl:variable name="titolo" select="'Fattura elettronica verso la Pubblica Amministrazione (FPA12)'"/>
</xsl:stylesheet>
