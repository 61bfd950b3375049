<?xml version="1.0" encoding="utf-8"?>
<!-- Drops every element below the root that has no attributes, no child elements and no text before a form is saved. -->
<!-- version 1.1 turns on forwards-compatible processing, so the URI attribute the folder reader puts on the root element is ignored. -->
<xsl:stylesheet version="1.1" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:template match="@*|node()">
    <xsl:copy>
      <xsl:apply-templates select="@*|node()"/>
    </xsl:copy>
  </xsl:template>
  <xsl:template match="*[ancestor::*][not(@*)][not(*)][not(normalize-space())]"/>
</xsl:stylesheet>
