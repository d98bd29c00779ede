// Stand-in for Microsoft XML Core Services 6.0 (the COM library MSXML2, msxml6.dll), which is part of
// Windows. FP_Epson hands a DOMDocument60 to the fiscal printer driver (stubs/FiscalPrint), which loads
// the printer's reply into it; FP_Epson then reads the reply through xml, selectSingleNode and the
// attributes of the element found. Only those members are here, over System.Xml.
using System.Xml;

namespace MSXML2
{
	public interface IXMLDOMNode
	{
		string nodeName { get; }
		object nodeValue { get; }
		IXMLDOMNamedNodeMap attributes { get; }
		string xml { get; }
		IXMLDOMNode selectSingleNode(string queryString);
	}

	public interface IXMLDOMElement : IXMLDOMNode
	{
	}

	public interface IXMLDOMNamedNodeMap
	{
		int length { get; }
		IXMLDOMNode this[int index] { get; }
	}

	/// <summary>A node of the document (element, attribute, text ...).</summary>
	internal class Nodo : IXMLDOMElement
	{
		private readonly XmlNode m_Nodo;

		internal Nodo(XmlNode nodo)
		{
			m_Nodo = nodo;
		}

		internal static IXMLDOMNode Crea(XmlNode nodo)
		{
			return nodo == null ? null : new Nodo(nodo);
		}

		public string nodeName { get { return m_Nodo.Name; } }

		// As in MSXML: the text of an attribute, text or CDATA node; null for an element.
		public object nodeValue { get { return m_Nodo.Value; } }

		// As in MSXML: null for nodes other than elements.
		public IXMLDOMNamedNodeMap attributes
		{
			get { return m_Nodo.Attributes == null ? null : new MappaAttributi(m_Nodo.Attributes); }
		}

		public string xml { get { return m_Nodo.OuterXml; } }

		public IXMLDOMNode selectSingleNode(string queryString)
		{
			return Crea(m_Nodo.SelectSingleNode(queryString));
		}
	}

	internal class MappaAttributi : IXMLDOMNamedNodeMap
	{
		private readonly XmlAttributeCollection m_Attributi;

		internal MappaAttributi(XmlAttributeCollection attributi)
		{
			m_Attributi = attributi;
		}

		public int length { get { return m_Attributi.Count; } }

		// As in MSXML: an index out of range gives null.
		public IXMLDOMNode this[int index]
		{
			get { return index < 0 || index >= m_Attributi.Count ? null : Nodo.Crea(m_Attributi[index]); }
		}
	}

	/// <summary>The document (coclass DOMDocument60).</summary>
	public class DOMDocument60
	{
		private XmlDocument m_Documento = new XmlDocument();

		/// <summary>Loads a document from a string; false (and an empty document) when it is not well formed.</summary>
		public bool loadXML(string bstrXML)
		{
			XmlDocument nuovo = new XmlDocument();
			nuovo.XmlResolver = null;
			try {
				nuovo.LoadXml(bstrXML);
			} catch (XmlException) {
				m_Documento = new XmlDocument();
				return false;
			}
			m_Documento = nuovo;
			return true;
		}

		/// <summary>The whole document as text; empty when nothing is loaded.</summary>
		public string xml { get { return m_Documento.OuterXml; } }

		public IXMLDOMNode selectSingleNode(string queryString)
		{
			return Nodo.Crea(m_Documento.SelectSingleNode(queryString));
		}
	}
}
