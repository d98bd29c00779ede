#!/usr/bin/env python3
"""Writes the .resx of every BelneNix form whose designer reads `resources` (reports Stampa*/SR*/SSIva
excluded: their .resx come with the report stand-in). Only the non-image keys read with
resources.GetString go in, in their plainest working form; images (GetObject of Image, Icon,
ImageListStreamer) are left out, so a look-up returns Nothing. An existing .resx is left alone.
usage: python3 005_BelneNix/genera-resx.py   (from the repo root)"""
import glob, os, re

SRC = os.path.join(os.path.dirname(os.path.abspath(__file__)), "src")
REPORT = re.compile(r"^(Stampa|SR|SSIva)")
# Text values the designers read whose original content is not in the repo.
VALORI = {
    "TestoRTFDocumentoDefault.Text": r"{\rtf1\ansi\deff0 }",
    "TestoRTFModelloEmailSollecitoDefault.Text": r"{\rtf1\ansi\deff0 }",
    "TestoRTFModelloLetteraSollecitoDefault.Text": r"{\rtf1\ansi\deff0 }",
}
TESTA = """<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype">
    <value>text/microsoft-resx</value>
  </resheader>
  <resheader name="version">
    <value>2.0</value>
  </resheader>
  <resheader name="reader">
    <value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value>
  </resheader>
  <resheader name="writer">
    <value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value>
  </resheader>
"""

def xml(s):
    return s.replace("&", "&amp;").replace("<", "&lt;").replace(">", "&gt;")

classi = {}  # class name -> set of string keys
for f in sorted(glob.glob(os.path.join(SRC, "*.vb"))):
    if REPORT.match(os.path.basename(f)):
        continue
    testo = open(f, encoding="utf-8-sig", errors="replace").read()
    for m in re.finditer(r"ComponentResourceManager\(GetType\((\w+)\)\)", testo):
        classi.setdefault(m.group(1), set())
    for m in re.finditer(r"ComponentResourceManager\(GetType\((\w+)\)\)(.*?)End Sub", testo, re.S):
        for k in re.findall(r'resources\.GetString\("([^"]+)"\)', m.group(2)):
            classi[m.group(1)].add(k)

scritti = 0
for classe, chiavi in sorted(classi.items()):
    resx = os.path.join(SRC, classe + ".resx")
    if os.path.exists(resx):
        continue
    corpo = "".join('  <data name="%s" xml:space="preserve">\n    <value>%s</value>\n  </data>\n'
                    % (xml(k), xml(VALORI.get(k, ""))) for k in sorted(chiavi))
    open(resx, "w", encoding="utf-8").write(TESTA + corpo + "</root>\n")
    scritti += 1
print("%d forms read resources, %d .resx written" % (len(classi), scritti))
