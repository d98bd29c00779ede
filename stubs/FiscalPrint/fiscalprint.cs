// Stand-in for the Epson fiscal printer driver FiscalPrint.fiscalprint (the ActiveX of Epson's FpMate
// kit) together with the printer it talks to, an Epson FP-81II RT at the address given by setHost.
// There is no printer here, so this class is the printer: Send reads the XML request the way the
// printer does and answers it in the reply shape the driver loads into the caller's DOM
// (soapenv:Envelope/soapenv:Body/response[@success,@code,@status]/addinfo/elementList ...), then
// raises anEvent(1) through the caller's message loop, as the ActiveX does.
// The printer's memory (closure counter, receipt counter, the documents of its journal) is kept in a
// small state file of its own: %APPDATA%\FiscalPrint\<host>.xml.
// Requests it knows: printerFiscalReceipt (a sale, or a void when it holds a "VOID z n ddMMyyyy
// serial" message), printerFiscalReport/printZReport (daily closure), printerCommand/
// printContentByNumbers (reprint from the journal). It refuses what the printer refuses: a receipt
// without items, a total below zero or not fully paid, a void or reprint of a document it never issued.
using System;
using System.Globalization;
using System.IO;
using System.Threading;
using System.Xml;

namespace FiscalPrint
{
	public delegate void anEventEventHandler(int EventNumber);

	public class fiscalprint
	{
		/// <summary>1 = reply loaded into the DOM, 0 = timeout, 2 = no DOM, 3 = nothing to send.</summary>
		public event anEventEventHandler anEvent;

		private string m_DatiDaInviare = "";
		private int m_Timeout;
		private string m_DevId = "";
		private string m_Host = "";
		private MSXML2.DOMDocument60 m_DOM;

		public void setDataToSend(ref string data) { m_DatiDaInviare = data; }
		public void setTimeout(int timeout) { m_Timeout = timeout; }
		public void setDevId(string devId) { m_DevId = devId; }
		public void setHost(string host) { m_Host = host; }
		public void setDOM(ref MSXML2.DOMDocument60 dom) { m_DOM = dom; }

		public void Send()
		{
			int evento;
			if (m_DOM == null)
				evento = 2;
			else if (string.IsNullOrEmpty(m_DatiDaInviare))
				evento = 3;
			else {
				m_DOM.loadXML(new Stampante(m_Host).Esegui(m_DatiDaInviare));
				evento = 1;
			}
			// The reply arrives as an event through the message loop of the caller's thread.
			SynchronizationContext contesto = SynchronizationContext.Current;
			if (contesto != null)
				contesto.Post(delegate { Solleva(evento); }, null);
			else
				Solleva(evento);
		}

		private void Solleva(int evento)
		{
			anEventEventHandler gestore = anEvent;
			if (gestore != null)
				gestore(evento);
		}
	}

	/// <summary>The printer at one address, with its journal in the state file.</summary>
	internal class Stampante
	{
		private static readonly CultureInfo Italiano = new CultureInfo("it-IT");
		private readonly string m_FileStato;
		private readonly XmlDocument m_Stato = new XmlDocument();
		private XmlElement m_Risposta;
		private XmlElement m_Info;

		internal Stampante(string host)
		{
			string cartella = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "FiscalPrint");
			Directory.CreateDirectory(cartella);
			m_FileStato = Path.Combine(cartella, host + ".xml");
			if (File.Exists(m_FileStato))
				m_Stato.Load(m_FileStato);
			else
				m_Stato.LoadXml("<stampante ultimaChiusura=\"0\" ultimoDocumento=\"0\"/>");
		}

		private int UltimaChiusura
		{
			get { return int.Parse(m_Stato.DocumentElement.GetAttribute("ultimaChiusura")); }
			set { m_Stato.DocumentElement.SetAttribute("ultimaChiusura", value.ToString()); }
		}

		private int UltimoDocumento
		{
			get { return int.Parse(m_Stato.DocumentElement.GetAttribute("ultimoDocumento")); }
			set { m_Stato.DocumentElement.SetAttribute("ultimoDocumento", value.ToString()); }
		}

		/// <summary>Runs one request and returns the SOAP reply.</summary>
		internal string Esegui(string richiesta)
		{
			XmlDocument risposta = new XmlDocument();
			risposta.LoadXml("<soapenv:Envelope xmlns:soapenv=\"http://schemas.xmlsoap.org/soap/envelope/\"><soapenv:Body><response success=\"true\" code=\"\" status=\"2\"><addinfo><elementList/></addinfo></response></soapenv:Body></soapenv:Envelope>");
			m_Risposta = (XmlElement)risposta.SelectSingleNode("//response");
			m_Info = (XmlElement)m_Risposta.SelectSingleNode("addinfo");

			XmlDocument doc = new XmlDocument();
			doc.XmlResolver = null;
			try {
				doc.LoadXml(richiesta);
			} catch (XmlException) {
				Aggiungi("lastCommand", "");
				return Rifiuta("XML PARSER ERROR", risposta);
			}
			XmlElement radice = doc.DocumentElement;
			XmlElement comando = radice.LastChild as XmlElement;
			Aggiungi("lastCommand", comando == null ? radice.Name : comando.Name);
			if (radice.Name == "printerFiscalReceipt") {
				XmlElement annullo = null;
				foreach (XmlElement e in radice.SelectNodes("printRecMessage"))
					if (e.GetAttribute("Text").StartsWith("VOID "))
						annullo = e;
				if (annullo != null ? !Annullo(annullo.GetAttribute("Text")) : !Vendita(radice))
					return risposta.OuterXml;
			} else if (radice.Name == "printerFiscalReport" && radice.SelectSingleNode("printZReport") != null) {
				Chiusura();
			} else if (radice.Name == "printerCommand" && radice.SelectSingleNode("printContentByNumbers") != null) {
				if (!Ristampa((XmlElement)radice.SelectSingleNode("printContentByNumbers")))
					return risposta.OuterXml;
			} else {
				return Rifiuta("PRINTER ERROR", risposta);
			}
			m_Stato.Save(m_FileStato);
			return risposta.OuterXml;
		}

		private bool Vendita(XmlElement radice)
		{
			double totale = 0, pagato = 0;
			int articoli = 0;
			foreach (XmlNode n in radice.ChildNodes) {
				XmlElement e = n as XmlElement;
				if (e == null) continue;
				switch (e.Name) {
				case "printRecItem":
					double qta = e.GetAttribute("Qty") == "" ? 1 : Numero(e.GetAttribute("Qty"));
					totale += Math.Round(qta * Numero(e.GetAttribute("UnitCost")), 2);
					articoli += 1;
					break;
				case "printRecItemAdjustment":
					// Types 0-3 lower the amount (discounts, deposits), the others raise it (surcharges).
					totale += (Numero(e.GetAttribute("Type")) <= 3 ? -1 : 1) * Numero(e.GetAttribute("amount"));
					break;
				case "printRecSubtotalAdjustment":
					// Types 1-2 are discounts on the subtotal, the others surcharges.
					totale += (Numero(e.GetAttribute("Type")) <= 2 ? -1 : 1) * Numero(e.GetAttribute("amount"));
					break;
				case "printRecTotal":
					pagato += Numero(e.GetAttribute("payment"));
					break;
				}
			}
			totale = Math.Round(totale, 2);
			if (articoli == 0) {
				Rifiuta("EPTR_REC_EMPTY", null);
				return false;
			}
			if (totale < 0 || Math.Round(pagato, 2) < totale) {
				Rifiuta("PRINTER ERROR", null);
				return false;
			}
			Documento("vendita", totale, "");
			return true;
		}

		/// <summary>"VOID closure number ddMMyyyy serial": voids a sale of the journal not voided yet.</summary>
		private bool Annullo(string testo)
		{
			string[] parti = testo.Split(new char[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
			XmlElement vendita = null;
			if (parti.Length >= 4) {
				foreach (XmlElement d in m_Stato.DocumentElement.SelectNodes("documento[@tipo='vendita' and @annullato='false']"))
					if (Numero(d.GetAttribute("chiusura")) == Numero(parti[1]) && Numero(d.GetAttribute("numero")) == Numero(parti[2]) && d.GetAttribute("data") == parti[3])
						vendita = d;
			}
			if (vendita == null) {
				Rifiuta("PRINTER ERROR", null);
				return false;
			}
			vendita.SetAttribute("annullato", "true");
			Documento("annullo", -Numero(vendita.GetAttribute("importo")), vendita.GetAttribute("chiusura") + "-" + vendita.GetAttribute("numero"));
			return true;
		}

		/// <summary>A new document of the open day (closure UltimaChiusura + 1) in the journal, and its data in the reply.</summary>
		private void Documento(string tipo, double importo, string riferimento)
		{
			DateTime adesso = DateTime.Now;
			UltimoDocumento += 1;
			XmlElement d = m_Stato.CreateElement("documento");
			d.SetAttribute("tipo", tipo);
			d.SetAttribute("chiusura", (UltimaChiusura + 1).ToString());
			d.SetAttribute("numero", UltimoDocumento.ToString());
			d.SetAttribute("data", adesso.ToString("ddMMyyyy"));
			d.SetAttribute("ora", adesso.ToString("HH:mm"));
			d.SetAttribute("importo", importo.ToString("0.00", CultureInfo.InvariantCulture));
			d.SetAttribute("annullato", "false");
			if (riferimento != "") d.SetAttribute("annulla", riferimento);
			m_Stato.DocumentElement.AppendChild(d);
			Aggiungi("fiscalReceiptNumber", UltimoDocumento.ToString());
			Aggiungi("fiscalReceiptAmount", Math.Abs(importo).ToString("0.00", Italiano));
			Aggiungi("fiscalReceiptDate", adesso.ToString("d/M/yyyy"));
			Aggiungi("fiscalReceiptTime", adesso.ToString("HH:mm"));
			Aggiungi("zRepNumber", (UltimaChiusura + 1).ToString());
		}

		/// <summary>Z report: closes the day, whose total is the sum of its documents; numbering starts again.</summary>
		private void Chiusura()
		{
			UltimaChiusura += 1;
			double giornata = 0;
			foreach (XmlElement d in m_Stato.DocumentElement.SelectNodes("documento[@chiusura='" + UltimaChiusura + "']"))
				giornata += Numero(d.GetAttribute("importo"));
			UltimoDocumento = 0;
			Aggiungi("zRepNumber", UltimaChiusura.ToString());
			Aggiungi("dailyAmount", giornata.ToString("0.00", Italiano));
		}

		/// <summary>Reprints from the journal the documents of one day in a range of numbers.</summary>
		private bool Ristampa(XmlElement e)
		{
			int anno = (int)Numero(e.GetAttribute("year"));
			if (anno < 100) anno += 2000;
			string data = ((int)Numero(e.GetAttribute("day"))).ToString("00") + ((int)Numero(e.GetAttribute("month"))).ToString("00") + anno.ToString("0000");
			double da = Numero(e.GetAttribute("fromNumber")), a = Numero(e.GetAttribute("toNumber"));
			int trovati = 0;
			foreach (XmlElement d in m_Stato.DocumentElement.SelectNodes("documento[@data='" + data + "']"))
				if (Numero(d.GetAttribute("numero")) >= da && Numero(d.GetAttribute("numero")) <= a)
					trovati += 1;
			if (trovati == 0) {
				Rifiuta("PRINTER ERROR", null);
				return false;
			}
			return true;
		}

		private string Rifiuta(string codice, XmlDocument risposta)
		{
			m_Risposta.SetAttribute("success", "false");
			m_Risposta.SetAttribute("code", codice);
			return risposta == null ? null : risposta.OuterXml;
		}

		private void Aggiungi(string nome, string valore)
		{
			XmlElement elenco = (XmlElement)m_Info.SelectSingleNode("elementList");
			elenco.InnerText = elenco.InnerText == "" ? nome : elenco.InnerText + "," + nome;
			XmlElement e = m_Info.OwnerDocument.CreateElement(nome);
			e.InnerText = valore;
			m_Info.AppendChild(e);
		}

		/// <summary>Numbers as the request carries them, with a decimal comma or point.</summary>
		private static double Numero(string testo)
		{
			double valore;
			double.TryParse(testo.Trim().Replace(',', '.'), NumberStyles.Float, CultureInfo.InvariantCulture, out valore);
			return valore;
		}
	}
}
