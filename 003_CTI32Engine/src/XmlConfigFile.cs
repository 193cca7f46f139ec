using System;
using System.Xml;

namespace CTI32Engine
{
  /// <summary>
  /// The engine's XML configuration: each section (Default, Boards, Ports, MsiBoards, DialMask,
  /// Rule, dx_cap) is an element whose children hold the values, e.g.
  /// &lt;Default&gt;&lt;LogFile&gt;engine.log&lt;/LogFile&gt;&lt;/Default&gt;. Repeated sections are read by
  /// index. A missing value throws while throwException is set; otherwise it comes back as null
  /// (strings), -1 (integers) or the default (booleans).
  /// </summary>
  public class XmlConfigFile
  {
    public XmlDocument xd;
    public bool throwException = false;
    public Log log;

    public void Load(string xmlFile)
    {
      xd = new XmlDocument();
      xd.Load(xmlFile);
    }

    public string GetValue(string section, string name)
    {
      return Find(xd.SelectSingleNode("descendant::" + section), section, name);
    }

    public string GetValue(string section, int index, string name)
    {
      return Find(xd.SelectNodes("descendant::" + section)[index], section, name);
    }

    public string SelectValue(string xpathBase, string section, int index, string name)
    {
      return Find(xd.SelectNodes(xpathBase + "/" + section)[index], section, name);
    }

    public int GetValueInt(string section, string name)
    {
      return ToInt(GetValue(section, name));
    }

    public int GetValueInt(string section, int index, string name)
    {
      return ToInt(GetValue(section, index, name));
    }

    public int SelectValueInt(string xpathBase, string section, int index, string name)
    {
      return ToInt(SelectValue(xpathBase, section, index, name));
    }

    public bool GetValueBool(string section, string name)
    {
      return GetValueBool(section, name, false);
    }

    public bool GetValueBool(string section, string name, bool defaultValue)
    {
      string s = GetValue(section, name);
      if (s == null) return defaultValue;
      return s == "1" || string.Compare(s, "true", true) == 0;
    }

    private string Find(XmlNode sectionNode, string section, string name)
    {
      XmlNode n = sectionNode == null ? null : sectionNode.SelectSingleNode(name);
      if (n != null) return n.InnerText;
      if (log != null) log.Write("Could not find XML value: {0}/{1}", section, name);
      if (throwException) throw new Exception(string.Format("Missing configuration value {0}/{1}", section, name));
      return null;
    }

    private static int ToInt(string s)
    {
      if (s == null) return -1;
      return int.Parse(s.Trim());
    }
  }
}
