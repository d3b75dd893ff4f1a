<?xml version="1.0" encoding="utf-8"?>
<!-- Turns an Atom 1.0 feed into RSS 2.0 for RSS.Functions.Parser.ParseRSSFeed. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:atom="http://www.w3.org/2005/Atom" exclude-result-prefixes="atom">
  <xsl:output method="xml" encoding="utf-8" indent="yes" />
  <xsl:template match="/atom:feed">
    <rss version="2.0">
      <channel>
        <title><xsl:value-of select="atom:title" /></title>
        <link><xsl:value-of select="(atom:link[@rel='alternate'] | atom:link[not(@rel)])[1]/@href" /></link>
        <description><xsl:value-of select="atom:subtitle" /></description>
        <lastBuildDate><xsl:value-of select="atom:updated" /></lastBuildDate>
        <xsl:for-each select="atom:entry">
          <item>
            <title><xsl:value-of select="atom:title" /></title>
            <link><xsl:value-of select="(atom:link[@rel='alternate'] | atom:link[not(@rel)])[1]/@href" /></link>
            <description><xsl:value-of select="(atom:summary | atom:content)[1]" /></description>
            <author><xsl:value-of select="atom:author/atom:name" /></author>
            <guid><xsl:value-of select="atom:id" /></guid>
            <pubDate><xsl:value-of select="(atom:published | atom:updated)[1]" /></pubDate>
          </item>
        </xsl:for-each>
      </channel>
    </rss>
  </xsl:template>
</xsl:stylesheet>
