using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace ObroVik.MSO
{
 public delegate void ADXKeyboardShortcutAction_EventHandler(object sender);

 /// <summary>
 /// A keyboard shortcut of the add-in. ShortcutText names the keys as modifiers and a key joined by
 /// "+", e.g. "CTRL+SHIFT+A", "Ctrl+Alt+F5", "CTRL+PgDn", "CTRL+OemPlus", "CTRL++". When the module
 /// handles shortcuts and the host passes the same keys, an enabled shortcut raises Action.
 /// </summary>
 public class ADXKeyboardShortcut : Component
 {
  private string _shortcutText = string.Empty;
  private Keys _keyData = Keys.None;
  private bool _enabled = true;
  private ADXOfficeHostApp _supportedApps = ADXOfficeHostApp.ohaExcel;

  public event ADXKeyboardShortcutAction_EventHandler Action;

  public ADXKeyboardShortcut()
  {
  }

  public ADXKeyboardShortcut(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  /// <summary>The keys as text; text that names no key (e.g. "") leaves the shortcut without keys.</summary>
  public string ShortcutText
  {
   get
   {
    return _shortcutText;
   }
   set
   {
    _shortcutText = value ?? string.Empty;
    Keys keyData;
    _keyData = TryParseShortcut(_shortcutText, out keyData) ? keyData : Keys.None;
   }
  }

  /// <summary>The keys of ShortcutText, as a Keys value with modifiers; Keys.None when none.</summary>
  public Keys KeyData
  {
   get
   {
    return _keyData;
   }
  }

  public bool Enabled
  {
   get
   {
    return _enabled;
   }
   set
   {
    _enabled = value;
   }
  }

  public ADXOfficeHostApp SupportedApps
  {
   get
   {
    return _supportedApps;
   }
   set
   {
    _supportedApps = value;
   }
  }

  internal void RaiseAction()
  {
   ADXKeyboardShortcutAction_EventHandler handler = Action;
   if (handler != null)
    handler(this);
  }

  // Key names that are not System.Windows.Forms.Keys names: the short stored forms and the forms the
  // add-in's shortcut dialog shows.
  private static readonly Dictionary<string, Keys> KeyNames = new Dictionary<string, Keys>(StringComparer.OrdinalIgnoreCase)
  {
   { "PgDn", Keys.PageDown }, { "PgUp", Keys.PageUp }, { "Page Down", Keys.PageDown }, { "Page Up", Keys.PageUp },
   { "Del", Keys.Delete }, { "Ins", Keys.Insert }, { "Esc", Keys.Escape }, { "Left win", Keys.LWin }, { "Right win", Keys.RWin },
   { "Up arrow", Keys.Up }, { "Down arrow", Keys.Down }, { "Left arrow", Keys.Left }, { "Right arrow", Keys.Right },
   { "Numeric /", Keys.Divide }, { "Numeric *", Keys.Multiply }, { "Numeric -", Keys.Subtract }, { "Numeric +", Keys.Add },
   { "Numeric ,", Keys.Decimal }, { "OemCloseBrackets", Keys.OemCloseBrackets }, { "OemOpenBrackets", Keys.OemOpenBrackets },
   { "\\", Keys.OemBackslash }, { "]", Keys.OemCloseBrackets }, { "[", Keys.OemOpenBrackets }, { ",", Keys.Oemcomma },
   { ".", Keys.OemPeriod }, { "-", Keys.OemMinus }, { "+", Keys.Oemplus }, { "?", Keys.OemQuestion }, { "''", Keys.OemQuotes },
   { "'", Keys.OemQuotes }, { ";", Keys.OemSemicolon }, { "~", Keys.Oemtilde }
  };

  /// <summary>
  /// Reads shortcut text ("CTRL+SHIFT+A") into a Keys value with modifiers. Modifiers are CTRL,
  /// SHIFT and ALT in any order and case; the key is a Keys name, a digit, a letter or a name the
  /// shortcut dialog uses. Returns false for text that names no key.
  /// </summary>
  public static bool TryParseShortcut(string text, out Keys keyData)
  {
   keyData = Keys.None;
   if (string.IsNullOrEmpty(text))
    return false;
   string rest = text.Trim();
   Keys modifiers = Keys.None;
   while (true)
   {
    int plus = rest.IndexOf('+');
    if (plus <= 0 || plus == rest.Length - 1)
     break;
    string part = rest.Substring(0, plus).Trim().ToUpperInvariant();
    Keys modifier;
    if (part == "CTRL" || part == "CONTROL")
     modifier = Keys.Control;
    else if (part == "SHIFT")
     modifier = Keys.Shift;
    else if (part == "ALT")
     modifier = Keys.Alt;
    else
     break;
    modifiers |= modifier;
    rest = rest.Substring(plus + 1);
   }
   Keys key;
   if (!TryParseKey(rest.Trim().Length == 0 ? rest : rest.Trim(), out key))
    return false;
   keyData = key | modifiers;
   return true;
  }

  private static bool TryParseKey(string name, out Keys key)
  {
   key = Keys.None;
   if (name.Length == 0)
    return false;
   if (KeyNames.TryGetValue(name, out key))
    return true;
   if (name.Length == 1 && name[0] >= '0' && name[0] <= '9')
   {
    key = Keys.D0 + (name[0] - '0');
    return true;
   }
   if (name.Length == 1 && char.IsLetter(name[0]))
   {
    key = (Keys)char.ToUpperInvariant(name[0]);
    return key >= Keys.A && key <= Keys.Z;
   }
   int number;
   if (int.TryParse(name, out number))
    return false;
   Keys parsed;
   if (Enum.TryParse(name, true, out parsed) && (parsed & Keys.Modifiers) == 0 && parsed != Keys.None)
   {
    key = parsed;
    return true;
   }
   return false;
  }
 }
}
