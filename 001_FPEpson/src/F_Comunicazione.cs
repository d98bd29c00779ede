/*
 * Runs one fiscal printer operation that another program requests through an INI file, and writes
 * the outcome back into the same file. On load the form builds the INI path from the command-line
 * argument under the user's AppData folder, reads the [Parametri] keys into fields, shows itself
 * and calls EseguiOperazione. EseguiOperazione pings the printer and dispatches on the Operazione
 * value to one of four methods, each of which builds an XML command string and hands it, with a
 * fresh DOM, to the FiscalPrint component. The component answers through fiscalInst_AnEvent, which
 * parses the reply held in the shared mDOM, fills the status box and tree, writes the [Risposta]
 * keys and sets StampaTerminata, the flag the load handler polls. The grid only displays the
 * receipt rows.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace FP_Epson
{
	[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class F_Comunicazione : System.Windows.Forms.Form
	{
		/// <summary>
		/// Load is hooked before InitializeComponent runs. Assigning fiscalInst goes through the
		/// property setter, so the component's event is already wired to fiscalInst_AnEvent when
		/// the form loads. devId and TimeOut are the fixed values passed to the component before
		/// every Send.
		/// </summary>
		public F_Comunicazione()
		{
			Load += F_Comunicazione_Load;
			shObj = Interaction.CreateObject("Shell.Application");
			fiscalInst = new FiscalPrint.fiscalprint();
			devId = "local_printer";
			TimeOut = 500;
			this.InitializeComponent();
		}
		
		#region P/INVOKE strings
		/// <summary>
		/// VBByRefStr passes each string by reference, so the native call can write into the
		/// managed buffer; LeggiSuIni relies on this to get the value back in sRtn.
		/// </summary>
		[DllImport( "kernel32.dll",  SetLastError=true, CharSet=CharSet.Auto)]
		private static extern int GetPrivateProfileString([MarshalAs(UnmanagedType.VBByRefStr)] ref string lpApplicationName, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpKeyName, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpDefault, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpReturnedString, int nSize, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpFileName);
		#endregion
		
		#region P/INVOKE integers
		[DllImport( "kernel32.dll",  SetLastError=true, CharSet=CharSet.Auto)]
		private static extern int WritePrivateProfileString([MarshalAs(UnmanagedType.VBByRefStr)] ref string lpApplicationName, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpKeyName, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpString, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpFileName);
		#endregion
		
		/// <summary>
		/// Reads one key into a 255-space buffer and returns only as many characters as the API
		/// reports copied, so a missing key with the empty default yields "" rather than padding.
		/// Example: Porta=9100 gives a count of 4 and returns "9100". A key present with an empty
		/// value also gives 0. With bRaiseError false, as every call here passes, a zero count
		/// never throws. With it true, the message tells a missing file apart from a bad section,
		/// key or access.
		/// </summary>
		public string LeggiSuIni(string Filename, string Section, string Key, [Optional, DefaultParameterValue("")] string lpDefault, [Optional, DefaultParameterValue(false)] bool bRaiseError)
		{
			string functionReturnValue = null;
			string sRtn = new string(' ', 255);
			int lSize = sRtn.Length;
			int lBytesRets = 0;
			lBytesRets = GetPrivateProfileString(ref Section, ref Key, ref lpDefault, ref sRtn, lSize, ref Filename);
			if (lBytesRets == 0 & bRaiseError) {
				if (!System.IO.File.Exists(Filename))
					functionReturnValue = "Impossibile trovare il file " + Filename;
				else
					functionReturnValue = "Impossibile eseguire l'operazione: la sezione o la chiave sono errate oppure l'accesso al file non è consentito";
				throw new Exception(functionReturnValue);
			}
			return sRtn.Substring(0, lBytesRets);
		}
		
		/// <summary>
		/// Writes Value under Section/Key and turns the API's nonzero result into true. It throws
		/// only when bRaiseError is set and the write fails. No call in this file sets it or checks
		/// the returned value.
		/// </summary>
		public bool ScriviSuIni(string Filename, string Section, string Key, string Value, [Optional, DefaultParameterValue(false)] bool bRaiseError)
		{
			string sError = null;
			int retVal = WritePrivateProfileString(ref Section, ref Key, ref Value, ref Filename);
			if (retVal == 0 & bRaiseError) {
				if (!System.IO.File.Exists(Filename))
					sError = "Impossibile trovare il file " + Filename;
				else
					sError = "Impossibile eseguire l'operazione: accesso al file non consentito";
				throw new Exception(sError);
			}
			return retVal != 0;
		}
		#region Declarazioni
		/// <summary>
		/// FileScontrino is both the request and the response channel: [Parametri], RigaN and
		/// PagamentoN are read from it, and [Risposta] is written back to it.
		/// </summary>
		private string FileScontrino;
		private string FP_StringaDaInviare;
		private string FP_Operazione;
		private string FP_IP;
		private string FP_Porta;
		private string FP_MessaggioFineScontrino;
		private string FP_ScontoSuTotale;
		private string FP_Operator;
		private string FP_NumeroScontrino;
		private string FP_DataScontrino;
		private string FP_Seriale;
		private string FP_NumeroChiusura;
		private string FP_CodiceFiscale;
		private string FP_CodiceLotteria;
		private string FP_Giorno;
		private string FP_Mese;
		private string FP_Anno;
		private string FP_DaNumero;
		private string FP_ANumero;
		private string FP_AccontiFatturati;
		private string FP_RepartoAccontiFatturati;
		/// <summary>
		/// Holds the XML command built by the current operation; each operation method resets it
		/// before building.
		/// </summary>
		private string DatiDaInviare;
		private string devId;
		private int TimeOut;
		private string CartellaScontriniCreati;
		private MSXML2.IXMLDOMElement objElem;
		/// <summary>
		/// Set true by fiscalInst_AnEvent for every event number and by the ping failure path;
		/// F_Comunicazione_Load waits on it.
		/// </summary>
		private bool StampaTerminata;
		private string NomeSoftwareChiamante;
		private object shObj;
		/// <summary>
		/// A new DOM is created before each Send and read by fiscalInst_AnEvent, which sets it to
		/// null once it has finished with it.
		/// </summary>
		private MSXML2.DOMDocument60 mDOM;
		private FiscalPrint.fiscalprint _fiscalInst;

		/// <summary>
		/// The setter moves the anEvent subscription from the old component to the new one, so only
		/// the current instance calls fiscalInst_AnEvent.
		/// </summary>
		private FiscalPrint.fiscalprint fiscalInst
		{
			[DebuggerNonUserCode()]
			get
			{
				return _fiscalInst;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_fiscalInst != null)
					_fiscalInst.anEvent -= fiscalInst_AnEvent;
				_fiscalInst = value;
				if (_fiscalInst != null)
					_fiscalInst.anEvent += fiscalInst_AnEvent;
			}
		}
		#endregion
		#region Avvio
		/// <summary>
		/// The caller (BelneNix starts "FP_Epson.exe BelneNix") has written the request in
		/// %AppData%\&lt;caller&gt;\Temp\Scontrino.ini; the operation runs at once, and once the printer
		/// has answered an "ok" ends the program, while any other answer stays on screen.
		/// </summary>
		private void F_Comunicazione_Load(object sender, EventArgs e)
		{
			// The trimmed command line is used unchanged as a folder name: an argument X gives
			// %AppData%\X\Temp\Scontrino.ini and %AppData%\X\ScontriniCreati.
			NomeSoftwareChiamante = Strings.Trim(Interaction.Command());
			FileScontrino = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\\" + NomeSoftwareChiamante + "\\Temp\\Scontrino.ini";
			CartellaScontriniCreati = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\\" + NomeSoftwareChiamante + "\\ScontriniCreati";
			// The archive folder is created up front because EseguiOperazione copies the INI into
			// it after each operation.
			if (!System.IO.Directory.Exists(CartellaScontriniCreati))
				System.IO.Directory.CreateDirectory(CartellaScontriniCreati);
			// Every parameter is read with an empty default, so a missing key becomes "" and no
			// read throws. Later code treats "" as absent (no tax-code element, for instance) or
			// as 0 through ConvertiInNumero.
			FP_IP = LeggiSuIni(FileScontrino, "Parametri", "IP", "", false);
			FP_Porta = LeggiSuIni(FileScontrino, "Parametri", "Porta", "", false);
			FP_Operazione = LeggiSuIni(FileScontrino, "Parametri", "Operazione", "", false);
			FP_Operator = LeggiSuIni(FileScontrino, "Parametri", "Operatore", "", false);
			FP_Seriale = LeggiSuIni(FileScontrino, "Parametri", "SerialeStampante", "", false);
			FP_MessaggioFineScontrino = LeggiSuIni(FileScontrino, "Parametri", "MessaggioFineScontrino", "", false);
			FP_ScontoSuTotale = LeggiSuIni(FileScontrino, "Parametri", "ScontoSuTotale", "", false);
			FP_CodiceFiscale = LeggiSuIni(FileScontrino, "Parametri", "CodiceFiscale", "", false);
			FP_CodiceLotteria = LeggiSuIni(FileScontrino, "Parametri", "CodiceLotteria", "", false);
			FP_AccontiFatturati = LeggiSuIni(FileScontrino, "Parametri", "AccontiFatturati", "", false);
			FP_RepartoAccontiFatturati = LeggiSuIni(FileScontrino, "Parametri", "RepartoAccontiFatturati", "", false);
			FP_NumeroScontrino = LeggiSuIni(FileScontrino, "Parametri", "NumeroScontrino", "", false);
			FP_DataScontrino = LeggiSuIni(FileScontrino, "Parametri", "DataScontrino", "", false);
			FP_NumeroChiusura = LeggiSuIni(FileScontrino, "Parametri", "NumeroChiusura", "", false);
			FP_Giorno = LeggiSuIni(FileScontrino, "Parametri", "Giorno", "", false);
			FP_Mese = LeggiSuIni(FileScontrino, "Parametri", "Mese", "", false);
			FP_Anno = LeggiSuIni(FileScontrino, "Parametri", "Anno", "", false);
			FP_DaNumero = LeggiSuIni(FileScontrino, "Parametri", "DaNumero", "", false);
			FP_ANumero = LeggiSuIni(FileScontrino, "Parametri", "ANumero", "", false);
			// Showing the form and pumping messages before the blocking work lets the window paint
			// before EseguiOperazione runs.
			this.Show();
			Application.DoEvents();
			EseguiOperazione();
			// The printer's reply comes as an event (fiscalInst_AnEvent), which sets StampaTerminata.
			while (!StampaTerminata) {
				Application.DoEvents();
				System.Threading.Thread.Sleep(10);
			}
			// The comparison is exact and case-sensitive. Only the "ok" that fiscalInst_AnEvent
			// writes on success closes the program. Any error text leaves the form open, so the
			// reply can be read and Esegui can retry.
			if (Operators.CompareString(LeggiSuIni(FileScontrino, "Risposta", "Esito", "", false), "ok", false) == 0)
				ProjectData.EndApp();
		}
		#endregion
		#region Eventi Pulsanti
		/// <summary>
		/// Clearing the selection on mouse-up and on every selection change keeps the read-only
		/// grid from ever showing a highlighted row.
		/// </summary>
		private void Griglia_MouseUp(object sender, MouseEventArgs e)
		{
			Griglia.ClearSelection();
		}
		
		private void Griglia_SelectionChanged(object sender, EventArgs e)
		{
			Griglia.ClearSelection();
		}
		#endregion
		#region Funzioni Stampante fiscale
		public double ConvertiInNumero(object dato)
		{
			//DESCRIZIONE: trasforma un dato passato in input in un numero usando la notazione americana (es. 10000.49876)
			//INPUT      : dato 
			//OUTPUT     : dato come numero americano
			try {
				// An empty value gives 0 without parsing. The conversion follows the current regional settings.
				if (Operators.ConditionalCompareObjectEqual(dato, "", false))
					return 0;
				return Conversions.ToDouble(dato);
			} catch (Exception) {
				// Fallback when the conversion fails: keep the digits and only the first comma, and drop
				// every other character. Each "-" anywhere flips the sign.
				int Segno = 1;
				int Virgola = 0;
				string ValoreTMP = "";
				string DatoTMP = Conversions.ToString(dato);
				string CifraTMP;
				// Example: "-1.234,5 EUR" fails the direct conversion. The loop keeps "1234,5" and
				// flips the sign once for the "-". The result is -1234.5 where the current culture
				// reads the comma as the decimal separator.
				for (int pos = 1, loopTo = Strings.Len(DatoTMP); pos <= loopTo; pos++) {
					CifraTMP = Strings.Mid(DatoTMP, pos, 1);
					if (Operators.CompareString(CifraTMP, ",", false) == 0) {
						Virgola = Virgola + 1;
						if (Virgola > 1)
							continue;
					}
					if (Operators.CompareString(CifraTMP, "-", false) == 0)
						Segno = -Segno;
					// A "-" was already counted above and then falls through here as a non-digit,
					// so it never reaches ValoreTMP; commas after the first were already skipped
					// above.
					if (Operators.CompareString(CifraTMP, ",", false) != 0 & (Operators.CompareString(CifraTMP, "0", false) < 0 | Operators.CompareString(CifraTMP, "9", false) > 0))
						continue;
					ValoreTMP = ValoreTMP + CifraTMP;
				}
				// A result of only "," (for input ",") or nothing at all returns 0 instead of
				// being converted.
				if (Operators.CompareString(ValoreTMP, "", false) != 0 & Operators.CompareString(ValoreTMP, ",", false) != 0 & Operators.CompareString(ValoreTMP, "-", false) != 0)
					return Segno * Conversions.ToDouble(ValoreTMP);
				else
					return 0;
			}
		}

		/// <summary>
		/// Trims the text and doubles every apostrophe and backslash; blank or whitespace-only
		/// input returns "". Example: " L'uno\due " becomes "L''uno\\due".
		/// </summary>
		public string ConvertiInStringa(string StringaIn)
		{
			if (Operators.CompareString(Strings.Trim(StringaIn), "", false) == 0)
				return "";
			//***APOSTROFO
			string s = Strings.Trim(Strings.Replace(StringaIn, "'", "''", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary));
			//***BACKSLASH
			s = Strings.Trim(Strings.Replace(s, "\\", "\\\\", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary));
			return s;
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		public void EseguiOperazione()
		{
			// Ping waits up to 2000 ms. On failure the error text goes to [Risposta] Esito,
			// StampaTerminata is set and the application is ended, so no command is sent.
			if (!My.MyProject.Computer.Network.Ping(FP_IP, 2000)) {
				ScriviSuIni(FileScontrino, "Risposta", "Esito", "Errore: misuratore fiscale non trovato all'indirizzo IP: " + this.FP_IP, false);
				StampaTerminata = true;
				ProjectData.EndApp();
			}
			this.StampaTerminata = false;
			string op;
			// Dispatch uses the exact, case-sensitive Operazione value. Any other value, an empty
			// one included, ends the application without writing Esito.
			if ((Operators.CompareString(op = FP_Operazione, "Scontrino", false) == 0)) {
				Scontrino();
			}
			else if ((Operators.CompareString(op, "AnnulloScontrino", false) == 0)) {
				AnnulloScontrino();
			}
			else if ((Operators.CompareString(op, "ChiusuraGiornaliera", false) == 0)) {
				ChiusuraGiornaliera();
			}
			else if ((Operators.CompareString(op, "RistampaScontrino", false) == 0)) {
				RistampaScontrino();
			}
			else {
				ProjectData.EndApp();
			}
			
			// The copy is taken when the dispatched method returns, so it holds whatever the INI
			// contains at that moment. The six fractional-second digits keep file names distinct,
			// since File.Copy without overwrite fails when the target exists.
			if (System.IO.File.Exists(FileScontrino))
				System.IO.File.Copy(FileScontrino, this.CartellaScontriniCreati + "\\SC-" + Strings.Format(DateAndTime.Now, "ddMMyyyyHHmmssffffff") + ".ini");
		}
		
		/// <summary>
		/// Sends a single printRecMessage of messageType 4. Its text is VOID followed by the
		/// closure number, receipt number, date and printer serial, each inserted as read from
		/// [Parametri]; closure 0012 and receipt 0034 give "VOID 0012 0034 …". Ope here is the
		/// fixed 1, not FP_Operator.
		/// </summary>
		public void AnnulloScontrino()
		{
			DatiDaInviare = "";
			DatiDaInviare = "<printerFiscalReceipt>";
			this.DatiDaInviare = this.DatiDaInviare + "<printRecMessage Ope=\"1\" messageType=\"4\" Text=\"VOID " + this.FP_NumeroChiusura + " " + this.FP_NumeroScontrino + " " + this.FP_DataScontrino + " " + this.FP_Seriale + "\" Font=\"1\" Index=\"1\"/>";
			DatiDaInviare += "</printerFiscalReceipt>";
			// Each operation ends with the same sequence: a fresh DOM, then data, timeout, device
			// id, host and DOM set on the component before Send. The reply is later read from this
			// mDOM in fiscalInst_AnEvent.
			mDOM = new MSXML2.DOMDocument60();
			fiscalInst.setDataToSend(ref DatiDaInviare);
			fiscalInst.setTimeout(TimeOut);
			fiscalInst.setDevId(devId);
			fiscalInst.setHost(FP_IP);
			fiscalInst.setDOM(ref mDOM);
			fiscalInst.Send();
			this.Griglia.ClearSelection();
		}
		
		/// <summary>
		/// Builds a printerFiscalReport holding one printZReport for the configured operator; the
		/// grid is not used.
		/// </summary>
		public void ChiusuraGiornaliera()
		{
			DatiDaInviare = "";
			DatiDaInviare = "<printerFiscalReport>";
			DatiDaInviare = DatiDaInviare + "<printZReport Ope=\"" + this.FP_Operator + "\"/>";
			DatiDaInviare += "</printerFiscalReport>";
			mDOM = new MSXML2.DOMDocument60();
			fiscalInst.setDataToSend(ref DatiDaInviare);
			fiscalInst.setTimeout(TimeOut);
			fiscalInst.setDevId(devId);
			fiscalInst.setHost(FP_IP);
			fiscalInst.setDOM(ref mDOM);
			fiscalInst.Send();
		}
		
		/// <summary>
		/// Requests a reprint of receipts fromNumber to toNumber on the given day, month and year
		/// with dataType 1. All values are inserted as read from [Parametri].
		/// </summary>
		public void RistampaScontrino()
		{
			DatiDaInviare = "";
			DatiDaInviare = "<printerCommand>";
			this.DatiDaInviare = this.DatiDaInviare + "<printContentByNumbers operator=\"" + this.FP_Operator + "\" dataType=\"1\" day=\"" + this.FP_Giorno + "\" month=\"" + this.FP_Mese + "\" year=\"" + this.FP_Anno + "\" fromNumber=\"" + this.FP_DaNumero + "\" toNumber=\"" + this.FP_ANumero + "\"/>";
			DatiDaInviare += "</printerCommand>";
			mDOM = new MSXML2.DOMDocument60();
			fiscalInst.setDataToSend(ref DatiDaInviare);
			fiscalInst.setTimeout(TimeOut);
			fiscalInst.setDevId(devId);
			fiscalInst.setHost(FP_IP);
			fiscalInst.setDOM(ref mDOM);
			fiscalInst.Send();
			this.Griglia.ClearSelection();
		}
		
		/// <summary>
		/// Loads the receipt rows into a table shown in the grid, then builds one
		/// printerFiscalReceipt in a fixed order. The order is items and descriptions, tax code,
		/// lottery code, subtotal discount, advances, up to five totals, the closing message and
		/// the end element.
		/// </summary>
		public void Scontrino()
		{
			DataTable T = new DataTable();
			T.Columns.Add("Testo", System.Type.GetType("System.String"));
			T.Columns.Add("Qta", System.Type.GetType("System.String"));
			T.Columns.Add("Prezzo", System.Type.GetType("System.String"));
			T.Columns.Add("Sconto", System.Type.GetType("System.String"));
			T.Columns.Add("IVA", System.Type.GetType("System.String"));
			T.Columns.Add("Rep", System.Type.GetType("System.String"));
			T.Columns.Add("Tipo", System.Type.GetType("System.String"));
			DatiDaInviare = "";
			//#######################################################
			//############ LEGGO RIGHE SCONTRINO   ##################
			//#######################################################
			string testo;
			string ielem;
			// Rows are read from Riga1, Riga2 and onward until the first section whose Testo is
			// empty, so a gap ends the list. Cont_RigheScontrino caps the loop: after Riga1000
			// Cont is 1001 and reading stops, so at most 1000 rows are read.
			int Cont = 1;
			int Cont_RigheScontrino;
			do {
				testo = "";
				if ((Operators.CompareString(LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Testo", "", false), "", false) == 0)) {
					break;
				}
				if (LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Testo", "", false).Length > 38)
					testo = LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Testo", "", false).PadRight(38);
				else
					testo = LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Testo", "", false);
				DataRowCollection rc = T.Rows;
				// Prezzo and Sconto are stored already formatted to two decimals in the current
				// culture, so 5 becomes 5.00 with the culture's separator. They are parsed back
				// with ConvertiInNumero when the XML is built. Qta, CodIVA, Reparto and Tipo are
				// kept exactly as read.
				rc.Add(testo, LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Qta"), Strings.FormatNumber(ConvertiInNumero(LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Prezzo", "", false)), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), Strings.FormatNumber(ConvertiInNumero(LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Sconto", "", false)), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "CodIVA", "", false), LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Reparto", "", false), LeggiSuIni(FileScontrino, "Riga" + Conversions.ToString(Cont), "Tipo", "", false));
				Cont += 1;
				Cont_RigheScontrino = Cont;
			} while (!(Cont_RigheScontrino > 1000));
			// The grid generates its columns from the table on binding, so the column lookups
			// below only work after DataSource is set.
			this.Griglia.DataSource = T;
			this.Griglia.Columns["Testo"].AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill;
			this.Griglia.Columns["Qta"].Width = 40;
			this.Griglia.Columns["Qta"].DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
			this.Griglia.Columns["Prezzo"].Width = 60;
			this.Griglia.Columns["Prezzo"].DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
			this.Griglia.Columns["Sconto"].Width = 60;
			this.Griglia.Columns["Sconto"].DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
			this.Griglia.Columns["IVA"].Width = 40;
			this.Griglia.Columns["Rep"].Width = 40;
			this.Griglia.Columns["Tipo"].Width = 80;
			// Row texts are escaped for XML attributes; ConvertiInStringa is not applied
			// here.
			DatiDaInviare = "<printerFiscalReceipt><beginFiscalReceipt operator=\"" + FP_Operator + "\" />";
			for (int Cont_R = 0, loopTo4 = T.Rows.Count - 1; Cont_R <= loopTo4; Cont_R++) {
				// Tipo is compared lower-cased, so "Articolo" and "ARTICOLO" match alike. Rows
				// with any other Tipo appear in the grid but add nothing to the XML.
				ielem = Strings.LCase(Conversions.ToString(T.Rows[Cont_R]["Tipo"]));
				//#########################
				//#### SE E' UN ARTICOLO ###
				//#########################
				if (ielem == Strings.LCase("Articolo")) {
					DatiDaInviare = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(DatiDaInviare + "<printRecItem Ope=\"" + FP_Operator + "\" Text=\"", System.Security.SecurityElement.Escape(Conversions.ToString(T.Rows[Cont_R]["Testo"]))), "\" Qty=\""), T.Rows[Cont_R]["Qta"]), "\" UnitCost=\""), ConvertiInNumero(T.Rows[Cont_R]["Prezzo"])), "\" Dep=\""), T.Rows[Cont_R]["Rep"]), "\" Just=\"1\"/>"));
					// A discount is sent only when it is positive, as a Type 0 item adjustment in
					// the same department as the item; zero or negative values are skipped.
					if (ConvertiInNumero(T.Rows[Cont_R]["Sconto"]) > 0)
						DatiDaInviare = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(DatiDaInviare + "<printRecItemAdjustment Ope=\"" + FP_Operator + "\" Text=\"Sconto\" Type=\"0\" amount=\"" + Conversions.ToString(ConvertiInNumero(T.Rows[Cont_R]["Sconto"])) + "\" Dep=\"", T.Rows[Cont_R]["Rep"]), "\" Just=\"1\"/>"));
				} else if (ielem == Strings.LCase("Descrizione")) {
					DatiDaInviare = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(DatiDaInviare + "<printRecMessage Ope=\"" + FP_Operator + "\" Text=\"", System.Security.SecurityElement.Escape(Conversions.ToString(T.Rows[Cont_R]["Testo"]))), "\" Type=\"4\" Index=\"1\" Font=\"1\"/>"));
				}
			}
			//----CODICE FISCALE E LOTTERIA-----
			if (!(Operators.CompareString(FP_CodiceFiscale, "", false) == 0)) {
				this.DatiDaInviare = this.DatiDaInviare + "<printRecPersonalTaxCode Ope=\"" + this.FP_Operator + "\" taxCode=\"" + this.FP_CodiceFiscale + "\"/>";
			}
			if (!(Operators.CompareString(FP_CodiceLotteria, "", false) == 0)) {
				this.DatiDaInviare = this.DatiDaInviare + "<printRecLotteryCode Ope=\"" + this.FP_Operator + "\" lotteryCode=\"" + this.FP_CodiceLotteria + "\"/>";
			}
			//**********************
			//* SCONTO  SU TOTALE  *
			//**********************
			if (!(ConvertiInNumero(FP_ScontoSuTotale) == 0)) {
				// Any nonzero value, negative included, adds a Type 1 subtotal adjustment with Dep
				// 0 and Just 2.
				this.DatiDaInviare = this.DatiDaInviare + "<printRecSubtotalAdjustment Ope=\"" + this.FP_Operator + "\" Text=\"Sconto su Totale\" Type=\"1\" amount=\"" + Conversions.ToString(ConvertiInNumero(FP_ScontoSuTotale)) + "\" Dep=\"0\" Just=\"2\"/>";
			}
			//****************
			//* ACCONTO  *
			//****************
			if (!(ConvertiInNumero(FP_AccontiFatturati) == 0)) {
				// Advances use a Type 3 item adjustment in the department from
				// RepartoAccontiFatturati. Like the total discount, they are sent for any nonzero
				// amount.
				this.DatiDaInviare = this.DatiDaInviare + "<printRecItemAdjustment Ope=\"" + this.FP_Operator + "\" Text=\"Acconti\" Type=\"3\" amount=\"" + Conversions.ToString(ConvertiInNumero(FP_AccontiFatturati)) + "\" Dep=\"" + FP_RepartoAccontiFatturati + "\" Just=\"1\"/>";
			}
			// Payments come from Pagamento1 to Pagamento5 only. A section is used only when both
			// MetodoPagamento and ImportoPagamento are non-empty; an incomplete section is skipped
			// and does not end the loop. TipoPagamento "1" omits the index attribute, while any
			// other value adds index="1". Example: Pagamento2 with Contanti, 10 and type 0 adds a
			// printRecTotal with Text="Contanti" payment="10" paymentType="0" index="1".
			int Cont_B = 1;
			string AttributoIndice;
			do {
				if (!(Operators.CompareString(LeggiSuIni(FileScontrino, "Pagamento" + Conversions.ToString(Cont_B), "MetodoPagamento", "", false), "", false) == 0) & !(Operators.CompareString(LeggiSuIni(FileScontrino, "Pagamento" + Conversions.ToString(Cont_B), "ImportoPagamento", "", false), "", false) == 0)) {
					if (Operators.CompareString(LeggiSuIni(FileScontrino, "Pagamento" + Conversions.ToString(Cont_B), "TipoPagamento", "", false), "1", false) == 0)
						AttributoIndice = "";
					else
						AttributoIndice = "index=\"1\"";
					this.DatiDaInviare = this.DatiDaInviare + "<printRecTotal Ope=\"" + this.FP_Operator + "\" Text=\"" + LeggiSuIni(FileScontrino, "Pagamento" + Conversions.ToString(Cont_B), "MetodoPagamento", "", false) + "\" payment=\"" + Conversions.ToString(ConvertiInNumero(LeggiSuIni(FileScontrino, "Pagamento" + Conversions.ToString(Cont_B), "ImportoPagamento", "", false))) + "\" paymentType=\"" + LeggiSuIni(FileScontrino, "Pagamento" + Conversions.ToString(Cont_B), "TipoPagamento", "", false) + "\" " + AttributoIndice + " Just = \"1\"/>";
				}
				Cont_B += 1;
			} while (!(Cont_B > 5));
			if (!(Operators.CompareString(FP_MessaggioFineScontrino, "", false) == 0)) {
				// The closing message is added only when MessaggioFineScontrino is non-empty, as
				// messageType 3 with font 2.
				this.DatiDaInviare = this.DatiDaInviare + "<printRecMessage  Ope=\"" + this.FP_Operator + "\" messageType=\"3\" index=\"1\" font=\"2\" message=\"" + this.FP_MessaggioFineScontrino + "\" />";
			}
			DatiDaInviare += "<endFiscalReceipt Ope=\"" + FP_Operator + "\"/></printerFiscalReceipt>";
			mDOM = new MSXML2.DOMDocument60();
			fiscalInst.setDataToSend(ref DatiDaInviare);
			fiscalInst.setTimeout(TimeOut);
			fiscalInst.setDevId(devId);
			fiscalInst.setHost(FP_IP);
			fiscalInst.setDOM(ref mDOM);
			fiscalInst.Send();
			Application.DoEvents();
			this.Griglia.ClearSelection();
		}
		#endregion
		/// <summary>
		/// Re-runs the operation with the parameters read at load. It neither rereads the INI nor
		/// waits on StampaTerminata, so the reply is handled only by the event handler.
		/// </summary>
		private void Esegui_Click(object sender, EventArgs e)
		{
			Stato.Clear();
			EseguiOperazione();
		}

		/// <summary>
		/// Handles the component's completion event. Events 0, 2 and 3 show a message box, and 1
		/// means a reply is in mDOM. Only event 1 goes on to parse the reply; any other number
		/// writes an error Esito naming the event and returns.
		/// </summary>
		public void fiscalInst_AnEvent(int EventNumber)
		{
			string command_result = "";
			string command_status = "";
			string Ultimo_Scontrino_Numero = "";
			string Ultimo_Scontrino_Importo = "";
			string Ultimo_Scontrino_Chiusura = "";
			if (EventNumber == 2) {
				Interaction.MsgBox("no DOM", MsgBoxStyle.OkOnly);
			} else if (EventNumber == 3) {
				Interaction.MsgBox("empty xml", MsgBoxStyle.OkOnly);
			} else if (EventNumber == 1) {
				string Risp = mDOM.xml;
				this.objElem = (MSXML2.IXMLDOMElement) mDOM.selectSingleNode("//response");
				Stato.Clear();
				Stato.AppendText("STATO STAMPANTE\r\n");
				// Each attribute of the response element is listed in Stato as "name: value". code
				// and status are kept in the same form for the error Esito; code="X" gives "code:
				// X".
				for (int k = 0, loopTo = objElem.attributes.length - 1; k <= loopTo; k++) {
					Stato.AppendText(Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(objElem.attributes[k].nodeName + ": ", objElem.attributes[k].nodeValue), "\r\n")));
					if ((Operators.CompareString(objElem.attributes[k].nodeName, "code", false) == 0))
						command_result = Conversions.ToString(Operators.ConcatenateObject(objElem.attributes[k].nodeName + ": ", objElem.attributes[k].nodeValue));
					if ((Operators.CompareString(objElem.attributes[k].nodeName, "status", false) == 0))
						command_status = Conversions.ToString(Operators.ConcatenateObject(objElem.attributes[k].nodeName + ": ", objElem.attributes[k].nodeValue));
				}
			} else if (EventNumber == 0) {
				Interaction.MsgBox("TIMEOUT", MsgBoxStyle.OkOnly);
			}
			if (EventNumber != 1) {
				mDOM = null;
				StampaTerminata = true;
				ScriviSuIni(FileScontrino, "Risposta", "Esito", "Errore: nessuna risposta valida dal misuratore fiscale (evento " + Conversions.ToString(EventNumber) + ")", false);
				return;
			}
			// The tree is built from mDOM only for a received reply, so the path lookups below
			// depend on what that DOM holds.
			AggiornaTreeview(mDOM.xml.ToString());
			// The first child text of elementList names the addinfo elements that are present, and
			// only those are read. Val with the "0000" format pads numbers, so "12" becomes
			// "0012".
			if (RispostaXML.Nodes["Risposta"].Nodes["soapenv:Body"].Nodes["response"].Nodes["addinfo"].Nodes["elementList"].Nodes[0].Text.Contains("fiscalReceiptNumber"))
				Ultimo_Scontrino_Numero = Strings.Format(Microsoft.VisualBasic.Conversion.Val(RispostaXML.Nodes["Risposta"].Nodes["soapenv:Body"].Nodes["response"].Nodes["addinfo"].Nodes["fiscalReceiptNumber"].Nodes[0].Text), "0000");
			if (RispostaXML.Nodes["Risposta"].Nodes["soapenv:Body"].Nodes["response"].Nodes["addinfo"].Nodes["elementList"].Nodes[0].Text.Contains("fiscalReceiptAmount"))
				Ultimo_Scontrino_Importo = RispostaXML.Nodes["Risposta"].Nodes["soapenv:Body"].Nodes["response"].Nodes["addinfo"].Nodes["fiscalReceiptAmount"].Nodes[0].Text;
			if (RispostaXML.Nodes["Risposta"].Nodes["soapenv:Body"].Nodes["response"].Nodes["addinfo"].Nodes["elementList"].Nodes[0].Text.Contains("zRepNumber"))
				Ultimo_Scontrino_Chiusura = Strings.Format(Microsoft.VisualBasic.Conversion.Val(RispostaXML.Nodes["Risposta"].Nodes["soapenv:Body"].Nodes["response"].Nodes["addinfo"].Nodes["zRepNumber"].Nodes[0].Text), "0000");
			mDOM = null;
			StampaTerminata = true;
			// Success is judged from the status text: a response attribute success="true" appears
			// as "success: true" and makes Esito "ok". Otherwise Esito becomes, for example,
			// "code: X (status: Y)".
			if (Strings.LCase(Stato.Text).Contains("success: true")) {
				ScriviSuIni(FileScontrino, "Risposta", "Esito", "ok", false);
				// The receipt number, closure number and today's local date are stored only for
				// Scontrino and AnnulloScontrino, and only when a receipt number came back. Day
				// and month are written without a leading zero. The amount is stored for any
				// operation that returned one.
				if (!(Operators.CompareString(Ultimo_Scontrino_Numero, "", false) == 0) & (Operators.CompareString(FP_Operazione, "Scontrino", false) == 0 | Operators.CompareString(FP_Operazione, "AnnulloScontrino", false) == 0)) {
					ScriviSuIni(FileScontrino, "Risposta", "UltimoScontrinoNumero", Ultimo_Scontrino_Numero, false);
					ScriviSuIni(FileScontrino, "Risposta", "UltimoScontrinoChiusura", Ultimo_Scontrino_Chiusura, false);
					ScriviSuIni(FileScontrino, "Risposta", "UltimoScontrinoGiorno", Strings.FormatNumber(DateAndTime.Now.Date.Day, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), false);
					ScriviSuIni(FileScontrino, "Risposta", "UltimoScontrinoMese", Strings.FormatNumber(DateAndTime.Now.Date.Month, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), false);
					ScriviSuIni(FileScontrino, "Risposta", "UltimoScontrinoAnno", Conversions.ToString(DateAndTime.Now.Date.Year), false);
				}
				if (!(Operators.CompareString(Ultimo_Scontrino_Importo, "", false) == 0))
					ScriviSuIni(FileScontrino, "Risposta", "UltimoScontrinoImporto", Ultimo_Scontrino_Importo, false);
			} else {
				ScriviSuIni(FileScontrino, "Risposta", "Esito", command_result + " (" + command_status + ")", false);
			}
		}
		
		/// <summary>
		/// Rebuilds the tree from the reply text under a root node keyed "Risposta", the key
		/// fiscalInst_AnEvent starts its lookups from. The tree is hidden while it is rebuilt and
		/// shown fully expanded with no node selected.
		/// </summary>
		public void AggiornaTreeview(string XMLTesto)
		{
			string nomefile;
			//File xml temporaneo
			nomefile = "XMLTemp-" + Strings.Format(DateAndTime.Now, "ddMMyyyyHHmmss") + ".xml";
			RispostaXML.Visible = false;
			RispostaXML.Nodes.Clear();
			System.Xml.XmlDocument doc = new System.Xml.XmlDocument();
			// With no resolver, external resources such as a DTD are not fetched while the reply
			// is loaded.
			doc.XmlResolver = null;
			//caricamento da stringa
			doc.LoadXml(XMLTesto);
			System.Windows.Forms.TreeNode root_node = RispostaXML.Nodes.Add("Risposta", "Risposta");
			root_node.NodeFont = new Font("Arial", 9.0F, System.Drawing.FontStyle.Bold);
			root_node.ForeColor = System.Drawing.Color.Blue;
			//'' Build its child nodes.
			AddTreeViewChildNodes(root_node.Nodes, doc.DocumentElement);
			RispostaXML.ExpandAll();
			RispostaXML.SelectedNode = null;
			RispostaXML.Visible = true;
		}

		/// <summary>
		/// Recursively mirrors every child node. Elements are keyed and labelled by their name,
		/// while text and CDATA nodes are keyed by their name (such as #text) and labelled with the
		/// trimmed value. So &lt;zRepNumber&gt;12&lt;/zRepNumber&gt; becomes node zRepNumber with
		/// one child whose Text is "12", which is why the handler reads Nodes[0].Text. Attributes
		/// are not child nodes and do not appear. A lookup by key returns the first node with that
		/// name.
		/// </summary>
		private void AddTreeViewChildNodes(System.Windows.Forms.TreeNodeCollection parent_nodes, System.Xml.XmlNode xml_node)
		{
			foreach (System.Xml.XmlNode child_node in xml_node.ChildNodes) {
				System.Windows.Forms.TreeNode new_node;
				if (child_node.NodeType == System.Xml.XmlNodeType.Text) {
					new_node = parent_nodes.Add(Strings.Trim(child_node.Name), Strings.Trim(child_node.InnerText));
					new_node.NodeFont = new Font("Arial", 9.0F, System.Drawing.FontStyle.Bold);
				} else if (child_node.NodeType == System.Xml.XmlNodeType.CDATA) {
					new_node = parent_nodes.Add(Strings.Trim(child_node.Name), Strings.Trim(child_node.Value));
					new_node.NodeFont = new Font("Arial", 9.0F, System.Drawing.FontStyle.Bold);
				} else {
					new_node = parent_nodes.Add(Strings.Trim(child_node.Name), Strings.Trim(child_node.Name));
				}
				AddTreeViewChildNodes(new_node.Nodes, child_node);
			}
		}
	}
}
