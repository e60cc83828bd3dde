' Names Windows virtual-key codes as an unsigned enumeration, so keyboard and mouse-button codes
' can be passed around and compared as Key values instead of bare numbers.
Imports MainPLayer
Imports System

Namespace Global.Control
''' <summary>
''' Each value is the raw virtual-key code. Codes such as &amp;H7 or &amp;H3A through &amp;H40 have
''' no member, so casting such a number to Key gives an unnamed value that still compares correctly.
''' </summary>
Public Enum Key As UInteger
  LBUTTON = &H1I
  RBUTTON = &H2I
  CANCEL = &H3I
  MBUTTON = &H4I
  XBUTTON1 = &H5I
  XBUTTON2 = &H6I
  BACK = &H8I
  TAB = &H9I
  CLEAR = &HCI
  ''' <summary>
  ''' The brackets let reserved words such as Return, Next, End and Select serve as member names.
  ''' </summary>
  [RETURN] = &HDI
  SHIFT = &H10I
  CONTROL = &H11I
  MENU = &H12I
  PAUSE = &H13I
  CAPITAL = &H14I
  ''' <summary>
  ''' KANA, HANGEUL and HANGUL share &amp;H15, just as HANJA and KANJI share &amp;H19. ToString or
  ''' Enum.GetName on such a value may return any of the aliases, so compare these keys by value
  ''' rather than by name.
  ''' </summary>
  KANA = &H15I
  HANGEUL = &H15I
  HANGUL = &H15I
  JUNJA = &H17I
  FINAL = &H18I
  HANJA = &H19I
  KANJI = &H19I
  ESCAPE = &H1BI
  CONVERT = &H1CI
  NONCONVERT = &H1DI
  ACCEPT = &H1EI
  MODECHANGE = &H1FI
  [SPACE] = &H20I
  PRIOR = &H21I
  [NEXT] = &H22I
  [END] = &H23I
  [HOME] = &H24I
  LEFT = &H25I
  UP = &H26I
  RIGHT = &H27I
  DOWN = &H28I
  [SELECT] = &H29I
  [PRINT] = &H2AI
  EXECUTE = &H2BI
  SNAPSHOT = &H2CI
  INSERT = &H2DI
  DELETE = &H2EI
  HELP = &H2FI
  ''' <summary>
  ''' Digit and letter members equal the character codes of '0' to '9' and 'A' to 'Z'. For example,
  ''' CInt(Key.A) is 65, the code of 'A', and ChrW(CInt(Key.KEY_5)) is "5".
  ''' </summary>
  KEY_0 = &H30I
  KEY_1 = &H31I
  KEY_2 = &H32I
  KEY_3 = &H33I
  KEY_4 = &H34I
  KEY_5 = &H35I
  KEY_6 = &H36I
  KEY_7 = &H37I
  KEY_8 = &H38I
  KEY_9 = &H39I
  A = &H41I
  B = &H42I
  C = &H43I
  D = &H44I
  E = &H45I
  F = &H46I
  G = &H47I
  H = &H48I
  I = &H49I
  J = &H4AI
  K = &H4BI
  L = &H4CI
  M = &H4DI
  N = &H4EI
  O = &H4FI
  P = &H50I
  Q = &H51I
  R = &H52I
  S = &H53I
  T = &H54I
  U = &H55I
  V = &H56I
  W = &H57I
  X = &H58I
  Y = &H59I
  Z = &H5AI
  LWIN = &H5BI
  RWIN = &H5CI
  APPS = &H5DI
  [SLEEP] = &H5FI
  NUMPAD0 = &H60I
  NUMPAD1 = &H61I
  NUMPAD2 = &H62I
  NUMPAD3 = &H63I
  NUMPAD4 = &H64I
  NUMPAD5 = &H65I
  NUMPAD6 = &H66I
  NUMPAD7 = &H67I
  NUMPAD8 = &H68I
  NUMPAD9 = &H69I
  [MULTIPLY] = &H6AI
  ADD = &H6BI
  [SEPARATOR] = &H6CI
  [SUBTRACT] = &H6DI
  [DECIMAL] = &H6EI
  [DIVIDE] = &H6FI
  F1 = &H70I
  F2 = &H71I
  F3 = &H72I
  F4 = &H73I
  F5 = &H74I
  F6 = &H75I
  F7 = &H76I
  F8 = &H77I
  F9 = &H78I
  F10 = &H79I
  F11 = &H7AI
  F12 = &H7BI
  F13 = &H7CI
  F14 = &H7DI
  F15 = &H7EI
  F16 = &H7FI
  F17 = &H80I
  F18 = &H81I
  F19 = &H82I
  F20 = &H83I
  F21 = &H84I
  F22 = &H85I
  F23 = &H86I
  F24 = &H87I
  NUMLOCK = &H90I
  SCROLL = &H91I
  LSHIFT = &HA0I
  RSHIFT = &HA1I
  LCONTROL = &HA2I
  RCONTROL = &HA3I
  LMENU = &HA4I
  RMENU = &HA5I
  BROWSER_BACK = &HA6I
  BROWSER_FORWARD = &HA7I
  BROWSER_REFRESH = &HA8I
  BROWSER_STOP = &HA9I
  BROWSER_SEARCH = &HAAI
  BROWSER_FAVORITES = &HABI
  BROWSER_HOME = &HACI
  VOLUME_MUTE = &HADI
  VOLUME_DOWN = &HAEI
  VOLUME_UP = &HAFI
  MEDIA_NEXT_TRACK = &HB0I
  MEDIA_PREV_TRACK = &HB1I
  MEDIA_STOP = &HB2I
  MEDIA_PLAY_PAUSE = &HB3I
  LAUNCH_MAIL = &HB4I
  LAUNCH_MEDIA_SELECT = &HB5I
  LAUNCH_APP1 = &HB6I
  LAUNCH_APP2 = &HB7I
  [OEM1] = &HBAI
  OEM_PLUS = &HBBI
  OEM_COMMA = &HBCI
  OEM_MINUS = &HBDI
  OEM_PERIOD = &HBEI
  OEM2 = &HBFI
  OEM3 = &HC0I
  OEM4 = &HDBI
  OEM5 = &HDCI
  OEM6 = &HDDI
  OEM7 = &HDEI
  ''' <summary>
  ''' Members need not be in value order. OEM102 (&amp;HE2) is declared before OEM8 (&amp;HDF), and
  ''' this does not change any value.
  ''' </summary>
  OEM102 = &HE2I
  OEM8 = &HDFI
  PROCESSKEY = &HE5I
  ATTN = &HF6I
  CRSEL = &HF7I
  EXSEL = &HF8I
  EREOF = &HF9I
  PLAY = &HFAI
  ZOOM = &HFBI
  NONAME = &HFCI
  PA1 = &HFDI
  OEM_CLEAR = &HFEI
End Enum
End Namespace
