<?xml version="1.0" encoding="utf-8"?>
<!-- No inheritance rules ship with the product, so the tools file passes through unchanged. -->
<!-- version 1.1 turns on forwards-compatible processing, so the URI attribute the folder reader puts on the root element is ignored. -->
<xsl:stylesheet version="1.1" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:param name="artifacts"/>
  <xsl:template match="@*|node()">
    <xsl:copy>
      <xsl:apply-templates select="@*|node()"/>
    </xsl:copy>
  </xsl:template>
</xsl:stylesheet>
