' Records spectrum and isotope drawings as enhanced metafiles with raw Win32 GDI calls, and moves
' metafiles between the clipboard and files. MetaFileCreation opens a metafile on the screen DC
' and sets an anisotropic mapping so one logical unit equals one screen pixel of the picture box.
' ScaleTraceAPI then draws the axes and sets BSL and DH, GPlotAPI draws the peak sticks with those
' values, and LabelPeaksSimpAPI writes the masses; the finished handle goes to
' MDIParent1.CopyClip. MetaFileCreation2 does the same for the isotope pattern drawn by
' GraphForm6API. PasteFormulaPicture works the other way: it replays the clipboard metafile into
' files, and MetaFileCreation later plays FilNamCopy back into the spectrum.
Imports System.Drawing.Imaging

Module ModuleAPI

'===============Clipboard
Public Const CF_ENHMETAFILE As Short = 14
Public Declare Function OpenClipboard Lib "user32" (ByVal hwnd As IntPtr) As Integer
Public Declare Function CloseClipboard Lib "user32" () As Integer
Public Declare Function SetClipboardData Lib "user32" (ByVal wFormat As Integer, ByVal hMem As IntPtr) As IntPtr
Public Declare Function EmptyClipboard Lib "user32" () As Integer

''' <summary>
''' Returns a recording DC for a metafile written to lpFileName; lpRect is the picture frame in 0.01
''' mm units, which is why callers multiply sizes in inches by 2540.
''' </summary>
Public Declare Function CreateEnhMetaFile Lib "gdi32" Alias "CreateEnhMetaFileA" (ByVal hdcRef As IntPtr, ByVal lpFileName As String, ByRef lpRect As RECT, ByVal lpDescription As String) As Integer
Public Declare Function DeleteEnhMetaFile Lib "gdi32" (ByVal hemf As Integer) As Integer
'Set the scale so that the drawing is proportional to the bounding rectangle.
'Set the first extent to the overall metafile dimensions.
Public Declare Function SetWindowExtEx Lib "gdi32" (ByVal hdc As IntPtr, ByVal nX As Integer, ByVal nY As Integer, ByVal Null As Integer) As Integer
Public Declare Function SetViewportExtEx Lib "gdi32" (ByVal hdc As IntPtr, ByVal nX As Integer, ByVal nY As Integer, ByVal Null As Integer) As Integer
Public Declare Function SetRect Lib "user32" (ByRef lpRect As RECT, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer) As Integer
Public Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer
Public Declare Function ReleaseDC Lib "user32" (ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer

Public Declare Function SetMapMode Lib "gdi32" (ByVal hdc As IntPtr, ByVal nMapMode As Integer) As Integer
Public Declare Function CloseEnhMetaFile Lib "gdi32" (ByVal hdc As IntPtr) As Integer

Public Const MM_ANISOTROPIC As Short = 8
Public Const TRANSPARENT = 1
Public Const PS_SOLID = 0

Public Declare Function CreatePen Lib "gdi32" (nPenStyle As Integer, nWidth As Integer, crColor As Integer) As Integer
Public Declare Function CreateFont Lib "gdi32" Alias "CreateFontA" (ByVal H As Integer, ByVal W As Integer, ByVal E As Integer, ByVal O As Integer, ByVal PS As Integer, ByVal I As Integer, ByVal U As Integer, ByVal S As Integer, ByVal C As Integer, ByVal OP As Integer, ByVal CP As Integer, ByVal Q As Integer, ByVal PAF As Integer, ByVal F As String) As Integer
Public Declare Function SelectObject Lib "gdi32" (ByVal hdc As IntPtr, ByVal hObject As IntPtr) As Integer
Public Declare Function SetTextColor Lib "gdi32" (ByVal hdc As IntPtr, ByVal crColor As Integer) As Integer
Public Declare Function DeleteObject Lib "gdi32" (ByVal hObject As IntPtr) As Integer
Public Declare Function GetDC Lib "user32" (ByVal hwnd As IntPtr) As IntPtr
Public Declare Function SetBkMode Lib "gdi32" (ByVal hdc As IntPtr, ByVal nBkMode As Integer) As Integer
''' <summary>
''' The text is marshalled as ANSI to match TextOutA, and nCount is the number of characters to
''' draw, so callers pass Len of the same text.
''' </summary>
Public Declare Function TextOut Lib "gdi32" Alias "TextOutA" (ByVal hdc As IntPtr, ByVal x As Integer, ByVal y As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpString As String, ByVal nCount As Integer) As Integer
Public Declare Function MoveToEx Lib "gdi32" (ByVal hdc As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal Null As Integer) As Integer 'in C++: LPPOINT lpPoint = NULL
Public Declare Function LineTo Lib "gdi32" (ByVal hdc As IntPtr, ByVal x As Integer, ByVal y As Integer) As Integer

Public Declare Function GetEnhMetaFile Lib "gdi32" Alias "GetEnhMetaFileA" (ByVal lpszMetaFile As String) As Integer
Public Declare Function GetClipboardData Lib "user32" (ByVal wFormat As Integer) As Integer
Public Declare Function IsClipboardFormatAvailable Lib "user32" (ByVal wFormat As Integer) As Integer
''' <summary>
''' Copies the header of a metafile handle into lpemh; cbBuffer is the size of the receiving
''' structure.
''' </summary>
Public Declare Function GetEnhMetaFileHeader Lib "gdi32" (ByVal hemf As Integer, ByVal cbBuffer As Integer, ByRef lpemh As ENHMETAHEADER) As Integer
Public Declare Function PlayEnhMetaFile Lib "gdi32" (ByVal hdc As IntPtr, ByVal hemf As Integer, ByRef lpRect As RECT) As Integer
''' <summary>
''' Screen DCs of the two picture boxes, filled by AcharDCPicture and AcharDCPictureIsotEl.
''' </summary>
Public DCPicture As IntPtr
Public DCPicIsotEl As IntPtr
Public SoAPI As Boolean
Public IsotSoAPI As Boolean
''' <summary>
''' Set True by MetaFileCreation and MetaFileCreation2 while they record, and back to False at their
''' end.
''' </summary>
Public Copiando As Boolean
''' <summary>
''' Metafile paths beside the executable, rewritten on each copy or paste: FilNam and FilNam2 take
''' the recorded spectrum and isotope pictures, FilNamOrig the pasted formula, and FilNamCopy and
''' FilNamPic are copies of it.
''' </summary>
Public FilNam As String = My.Application.Info.DirectoryPath & "\CurPic.emf"
Public FilNam2 As String = My.Application.Info.DirectoryPath & "\CurPic2.emf"
Public FilNamOrig As String = My.Application.Info.DirectoryPath & "\OrigImage.emf"
Public FilNamPic As String = My.Application.Info.DirectoryPath & "\PicImage.emf"
Public FilNamCopy As String = My.Application.Info.DirectoryPath & "\CopyImage.emf"
''' <summary>
''' Header and frame of the last pasted clipboard metafile, filled by PasteFormulaPicture.
''' </summary>
Public Mylpemh As ENHMETAHEADER
Public rectAreaClip As RECT
Structure RECT
  Dim LeftR As Integer
  Dim TopR As Integer
  Dim RightR As Integer
  Dim BottomR As Integer
End Structure
Structure SIZEL
  Dim cx As Integer
  Dim cy As Integer
End Structure
Structure RECTL
  Dim LeftR As Integer
  Dim TopR As Integer
  Dim RightR As Integer
  Dim BottomR As Integer
End Structure
''' <summary>
''' Field order and sizes mirror the native header, because GetEnhMetaFileHeader writes into it by
''' reference; reordering fields would misplace the values read.
''' </summary>
Structure ENHMETAHEADER
  Dim iType As Integer        '  // Enhanced metafile record type ENHMETA_RECORD_TYPE
  Dim nSize As Integer        '  // Size of the enhanced metafile Record in bytes
  Dim rclBounds As RECTL      '  // Inclusive-inclusive bounds in device units
  Dim rclFrame As RECTL       '  // Inclusive-inclusive Picture Frame .01mm unit
  Dim dSignature As Integer   '  // Signature must be ENHMETA_SIGNATURE
  Dim nVersion As Integer     '  // Version number
  Dim NBytes As Integer       '  // Size of the entire enhanced metafile in bytes
  Dim nRecords As Integer     '  // Number of records in the enhanced metafile
  Dim nHandles As Short       '  // Number of handles in the handle table
  Dim sReserved As Short      '  // Reserved must be zero
  Dim nDescription As Integer '  // Length of the Description string in the Record
  Dim offDescription As Integer '  // Offset of the Description string char array of TCHARs
  Dim nPalEntries As Integer '  // Number of Entries in the palette
  Dim szlDevice As SIZEL    '  // Size of the Reference Device in Pixel
  Dim szlMillimeters As SIZEL    '  // Size of the Reference Device in Millimeters
End Structure
''' <summary>
''' FPOrigWidth and FPOrigHeight keep the size PictureBox2 took when it auto-sized to the pasted
''' picture.
''' </summary>
Public FormulaMetafile As Metafile
Public FPOrigWidth As Short
Public FPOrigHeight As Short

Sub AcharDCPicture()
DCPicture = GetDC(Form7.PictureBox1.Handle)
End Sub
Sub AcharDCPictureIsotEl()
DCPicIsotEl = GetDC(Form6.PictureBox2.Handle)
End Sub

''' <summary>
''' Draws one stick per peak from the baseline BSL up to GY(i)*vmult, at x = DH + GX(i)*hmult, so
''' ScaleTraceAPI must run first to set BSL and DH. Nothing is drawn when NPeaks is 0.
''' </summary>
Sub GPlotAPI(HpDC As IntPtr)
Dim x1 As Short, y1 As Short
Dim PenColorBack As Integer, hPen As Integer
Dim hpc As Integer
Dim i As Short

If NPeaks = 0 Then Exit Sub
PenColorBack = ColorTranslator.ToWin32(Color.Black)
hPen = CreatePen(PS_SOLID, 0, PenColorBack)
' SelectObject returns the pen it replaces; that pen is put back before DeleteObject, since a GDI
' object still selected into a DC must not be deleted.
hpc = SelectObject(HpDC, hPen)
For i = 1 To NPeaks
     x1 = DH + Math.Round(GX(i) * hmult, 0)
     y1 = Math.Round(BSL - GY(i) * vmult, 0)
     MoveToEx(HpDC, x1, BSL, 0)
     LineTo(HpDC, x1, y1)
Next i
SelectObject(HpDC, hpc)
DeleteObject(hPen)
LabelPeaksSimpAPI(HpDC)
End Sub
Sub ScaleTraceAPI(HpDC As IntPtr)
Dim TextColorBack, TextColorFore As Integer, PenColorBack As Integer
Dim hPen, hFont, hFontNX, hFontNY, hFontnm1, hpc, hpc2 As Integer, xtext As Integer
Dim j As Short
Dim ProgramName As String = "MS Analyzer"
If NPeaks = 0 Then Exit Sub
PenColorBack = ColorTranslator.ToWin32(Color.Black)
hPen = CreatePen(PS_SOLID, 0, PenColorBack)
hpc = SelectObject(HpDC, hPen)
hFont = CreateFont(-10, 0, 0, 0, 500, 0, 0, 0, 0, 7, 0, 0, 2, "Arial")
hFontNX = CreateFont(-12, 0, 0, 0, 500, -1, 0, 0, 0, 7, 0, 0, 2, "Arial")
hFontNY = CreateFont(-12, 0, 0, 0, 500, 0, 0, 0, 0, 7, 0, 0, 2, "Arial")
hFontnm1 = CreateFont(-14, 15, 0, 0, 1000, 0, 0, 0, 0, 7, 0, 0, 2, "Times New Roman")
hpc2 = SelectObject(HpDC, hFont)
TextColorBack = ColorTranslator.ToWin32(Color.Black) 'set color for text
TextColorFore = ColorTranslator.ToWin32(Color.FromArgb(170, 170, 170))
xtext = SetTextColor(HpDC, TextColorBack)
' Baseline at 84.8% of the picture height, minus 20: for a height of 500 this is 424 - 20 = 404.
BSL = Int(0.848 * Form7.PictureBox1.Height)
    BSL -= 20
LV = 40
' Makes the first mass Inic land at x = 55, since DH + Inic*hmult = 55, which leaves room right of
' the y axis at LV = 40.
DH = 55 - Inic * hmult
MoveToEx(HpDC, LV, BSL, 0)
LineTo(HpDC, Fin * hmult + 10 + DH, BSL)
   ' Three tick layers: short ticks every a units, 6-unit ticks every 5 only when a is 1, and
   ' 8-unit ticks every 10, so longer marks overdraw shorter ones where they coincide.
   For j = Inic To Fin Step a
        MoveToEx(HpDC, DH + j * hmult, BSL, 0)
        LineTo(HpDC, DH + j * hmult, BSL + 4)
   Next
If a = 1 Then
   For j = BSInic To Fin Step 5
        MoveToEx(HpDC, DH + j * hmult, BSL, 0)
        LineTo(HpDC, DH + j * hmult, BSL + 6)
    Next
End If
   For j = BBInic To Fin Step 10
        MoveToEx(HpDC, DH + j * hmult, BSL, 0)
        LineTo(HpDC, DH + j * hmult, BSL + 8)
   Next

' Numbers start at BBInicNum and step by 10*NumScSt; b shifts each left to centre it, 7 units
' normally and 9 once j passes 90.
For j = BBInicNum To Fin Step 10 * NumScSt
    b = 7 : If j > 90 Then b = 9
        TextOut(HpDC, DH + j * hmult - b, BSL + 9, j, Len(CStr(j)))
Next
' The y axis rises from the baseline to 10 units above the tallest peak GYmax.
y2 = Math.Round(BSL - GYmax * vmult, 0) - 10
    MoveToEx(HpDC, LV, BSL, 0)
    LineTo(HpDC, LV, y2)
' Eleven ticks, one per 10% of intensity scaled by vmult; the next loop lengthens and labels 0, 50
' and 100, shifting each label left by j so wider numbers stay clear of the axis.
For j = 0 To 10
        y2 = BSL - 10 * j * vmult
        MoveToEx(HpDC, LV, y2, 0)
        LineTo(HpDC, LV - 4, y2)
Next
For j = 0 To 10 Step 5
        y2 = BSL - 10 * j * vmult
        TextOut(HpDC, LV - 18 - j, y2 - 6, j * 10, Len(CStr(j * 10)))
        MoveToEx(HpDC, LV, y2, 0)
        LineTo(HpDC, LV - 10, y2)
Next
    SelectObject(HpDC, hFontNY)
    ' y2 still holds the 100% position from the last pass above, so the percent sign sits over the
    ' top label.
    TextOut(HpDC, LV - 20, y2 - 23, "%", 1)
If CopyName Then
    TextOut(HpDC, 10, 10, NameOfSpecSubs, Len(NameOfSpecSubs))
End If
    SelectObject(HpDC, hFontNX)
    TextOut(HpDC, LV - 15, BSL + 7, "m /z", 4)
    SelectObject(HpDC, hFontnm1)
    ' The program name is drawn last in light grey; afterwards the old pen, font and text colour
    ' are restored before the created objects are deleted.
    SetTextColor(HpDC, TextColorFore)
    TextOut(HpDC, 10, BSL + 25, ProgramName, Len(ProgramName))
    SelectObject(HpDC, hpc)
    DeleteObject(hPen)
    SelectObject(HpDC, hpc2)
    DeleteObject(hFont)
    DeleteObject(hFontNY)
    DeleteObject(hFontNX)
    DeleteObject(hFontnm1)
    SetTextColor(HpDC, xtext) 'back to the old color
End Sub
''' <summary>
''' Writes each labelled mass 15 units above its stick, shifted left by 5 for masses under 100 and
''' by 8 otherwise to centre it; it relies on BSL, DH, hmult and vmult left by ScaleTraceAPI.
''' </summary>
Sub LabelPeaksSimpAPI(HpDC As IntPtr)
Dim TextColorBack, hFont, hpc, xtext As Integer
Dim i, um As Short
Dim xi, yi As Short
Dim LabelSize As Short
hFont = CreateFont(-10, 0, 0, 0, 500, 0, 0, 0, 0, 0, 0, 0, 0, "Arial")
hpc = SelectObject(HpDC, hFont)
   TextColorBack = ColorTranslator.ToWin32(Color.Black) 'set color for text
xtext = SetTextColor(HpDC, TextColorBack)
' A transparent background keeps the text from blanking out sticks or axes behind it.
SetBkMode(HpDC, TRANSPARENT)
For i = 1 To NLabPeaks
    um = LabPeakMass(i)
    LabelSize = 8
    If um < 100 Then LabelSize = 5
    xi = DH + Math.Round(LabPeakX(i) * hmult - LabelSize, 0)
    yi = Math.Round(BSL - LabPeakY(i) * vmult - 15, 0)
    TextOut(HpDC, xi, yi, um, Len(CStr(um)))
Next
SelectObject(HpDC, hpc)
DeleteObject(hFont)
SetTextColor(HpDC, xtext) 'back to the old color
End Sub
Sub MetaFileCreation()
Dim mvr As IntPtr
Dim mhemf As Integer
Dim rectAreaOrig As RECT
Dim w1, h1 As Single
' The screen DC is the reference device whose resolution and physical size set the scale.
Dim hDC As Integer = CInt(GetDC(0))
Dim FormulaLeft, Tsx, Tsy, Hres, Vres, LogPx, LogPy As Integer
Dim FormulaRect As RECT

Hres = GetDeviceCaps(hDC, 8) 'HORZRES
Vres = GetDeviceCaps(hDC, 10) 'VERTRES
Tsx = GetDeviceCaps(hDC, 4) 'HORZSIZE
Tsy = GetDeviceCaps(hDC, 6) 'VERTSIZE
LogPx = GetDeviceCaps(hDC, 88) 'LOGPIXELSX
LogPy = GetDeviceCaps(hDC, 90) 'LOGPIXELSY
' Client size in inches; times 2540 it gives the frame in 0.01 mm. A 400-pixel width at 96 dpi is
' 4.1667 in, a frame width of 10583.
w1 = Form7.PictureBox1.ClientRectangle.Width / LogPx 'Width of the view on screent in inches
h1 = Form7.PictureBox1.ClientRectangle.Height / LogPy 'Height of the view on screent in inches
SetRect(rectAreaOrig, 0, 0, w1 * 2540, h1 * 2540)
' Places the formula where PictureBox2 sits relative to PictureBox1, inset 10% and 80% as wide and
' high. With PictureBox2.Left 300, PictureBox1.Left 10 and width 200: left = 300 - 10 - 1 + 20 =
' 309, right = 309 + 160 = 469.
FormulaLeft = Form7.PictureBox2.Left - Form7.PictureBox1.Left - 1 + 0.1 * Form7.PictureBox2.Width
Dim FormulaRight As Integer, FormulaTop As Integer
FormulaTop = Form7.PictureBox2.Top - Form7.PictureBox1.Top - 1
FormulaRight = FormulaLeft + 0.8 * Form7.PictureBox2.Width
SetRect(FormulaRect, FormulaLeft, FormulaTop, FormulaRight, FormulaTop + 0.8 * Form7.PictureBox2.Height)
mhemf = CreateEnhMetaFile(hDC, FilNam, rectAreaOrig, 0)
If mhemf <> 0 Then
    SetMapMode(mhemf, MM_ANISOTROPIC)
    'Set the scale so that the drawing is proportional to the bounding rectangle.
    'Set the first extent to the overall metafile dimensions.
    SetWindowExtEx(mhemf, w1 * LogPx, h1 * LogPy, 0)
    ' Window extent is the client size in screen pixels and viewport extent the same size in
    ' reference-device pixels (inches times 25.4 times pixels per mm). With 1920 pixels on 508 mm,
    ' 4.1667*25.4*1920/508 = 400, so one drawing unit is one pixel.
    SetViewportExtEx(mhemf, w1 * 25.4 * Hres / Tsx, h1 * 25.4 * Vres / Tsy, 0)
    Copiando = True
    Call AcharDCPicture()
    ' Order matters: ScaleTraceAPI sets BSL and DH before GPlotAPI draws with them.
    Call ScaleTraceAPI(mhemf)
    Call GPlotAPI(mhemf)
' The formula is replayed from FilNamCopy, written by PasteFormulaPicture, only when CopyName is
' set and PictureBox2 shows an image; the temporary handle is deleted after playback.
If CopyName = True And IsNothing(Form7.PictureBox2.Image) = False Then
    mvr = GetEnhMetaFile(FilNamCopy)
    PlayEnhMetaFile(mhemf, mvr, FormulaRect)
    DeleteEnhMetaFile(mvr)
End If
Else
    MsgBox("NECA DE PITIBIRIBA")
End If
Dim lpemhCopy As Integer
' CloseEnhMetaFile turns the recording DC into a metafile handle. CopyClip hands that handle to
' the clipboard, which owns it from then on.
lpemhCopy = CloseEnhMetaFile(mhemf)
MDIParent1.CopyClip(lpemhCopy)
ReleaseDC(0, hDC)
Copiando = False
End Sub
''' <summary>
''' Same scaling as MetaFileCreation, but sized to Form6.PictureBox1, recorded into FilNam2 by
''' GraphForm6API for element ExtIndex, and handed to MDIParent1.CopyClip2.
''' </summary>
Sub MetaFileCreation2()
Dim mhemf As Integer
Dim rectAreaOrig As RECT
Dim w2, h2 As Single
Dim hDC As Integer = CInt(GetDC(0))
Dim Tsx, Tsy, Hres, Vres, LogPx, LogPy As Integer

Hres = GetDeviceCaps(hDC, 8) 'HORZRES
Vres = GetDeviceCaps(hDC, 10) 'VERTRES
Tsx = GetDeviceCaps(hDC, 4) 'HORZSIZE
Tsy = GetDeviceCaps(hDC, 6) 'VERTSIZE
LogPx = GetDeviceCaps(hDC, 88) 'LOGPIXELSX
LogPy = GetDeviceCaps(hDC, 90) 'LOGPIXELSY
w2 = Form6.PictureBox1.ClientRectangle.Width / LogPx 'Width of the view on screent in inches
h2 = Form6.PictureBox1.ClientRectangle.Height / LogPy 'Height of the view on screent in inches
SetRect(rectAreaOrig, 0, 0, w2 * 2540, h2 * 2540)
mhemf = CreateEnhMetaFile(hDC, FilNam2, rectAreaOrig, 0)
If mhemf <> 0 Then
    SetMapMode(mhemf, MM_ANISOTROPIC)
    'Set the scale so that the drawing is proportional to the bounding rectangle.
    'Set the first extent to the overall metafile dimensions.
    SetWindowExtEx(mhemf, w2 * LogPx, h2 * LogPy, 0)
    SetViewportExtEx(mhemf, w2 * 25.4 * Hres / Tsx, h2 * 25.4 * Vres / Tsy, 0)
    Copiando = True
    Call GraphForm6API(mhemf, ExtIndex)
Else
    MsgBox("NECA DE PITIBIRIBA")
End If
Dim lpemhCopy As Integer
lpemhCopy = CloseEnhMetaFile(mhemf)
MDIParent1.CopyClip2(lpemhCopy)
ReleaseDC(0, hDC)
Copiando = False
End Sub
''' <summary>
''' Draws the isotope pattern of element Index in fixed logical units: symbol and charge sign at top
''' left, a 20-mass x axis, and one line per isotope. The local BSL and DH hide any outer names of
''' the same spelling used by the spectrum routines.
''' </summary>
Sub GraphForm6API(HpDC As IntPtr, Index As Short)
Dim vmultF As Double
Dim TextColorBack As Integer, PenColorBack As Integer
Dim hPen As Integer, hFontMIso, hFontNum As Integer, hFontLabel1 As Integer, xtext As Integer
Dim h2, hpc As Integer
Dim BSL As Short
Const DH As Short = 5
Dim Ao As Short, Bo As Short, Do1 As Short
Dim Io, xa, yi, c As Short
Dim vmultCont As Double
Dim Eletext As String
Dim ChargeSign As String
PenColorBack = ColorTranslator.ToWin32(Color.Black)
hPen = CreatePen(PS_SOLID, 0, PenColorBack)
hpc = SelectObject(HpDC, hPen)
BSL = 60
Ao = 5
Bo = 110
' The last digit of the first isotope mass becomes 0, so the axis starts at the tens below it: a
' first mass of 35 gives Do1 = 30 and labels 30, 40, 50.
Eletext = IsotMassNumb(Index, 1) : Mid(Eletext, Len(Eletext), 1) = "0"
Do1 = Val(Eletext)
Dim FontF As New System.Drawing.Font("Arial", 14)
' The GDI+ Graphics only measures the symbol's width, so the charge sign can be placed right after
' it.
Dim g As Graphics = Graphics.FromImage(MyBit)
hFontMIso = CreateFont(-10, 0, 0, 0, 500, 0, 0, 0, 0, 0, 0, 0, 0, "Arial")
hFontNum = CreateFont(-18, 0, 0, 0, 500, 0, 0, 0, 0, 0, 0, 0, 0, "Arial")
hFontLabel1 = CreateFont(-14, 0, 0, 0, 500, 0, 0, 0, 0, 0, 0, 0, 0, "Arial")
h2 = SelectObject(HpDC, hFontNum)
TextColorBack = ColorTranslator.ToWin32(Color.Black) 'set color for text
xtext = SetTextColor(HpDC, TextColorBack)
Dim TStr As SizeF
' Even atomic number gives "+·", odd gives "+": for 6, 3 - 3 = 0; for 7, 3.5 - 3 = 0.5.
If AtNumb(Index) / 2 - Int(AtNumb(Index) / 2) = 0 Then
    ChargeSign = "+" & "·"
Else
    ChargeSign = "+"
End If
Dim xa2 As Short
xa2 = DH
Eletext = ElSymb(Index)
TextOut(HpDC, xa2, DH, Eletext, Len(Eletext))
TStr = g.MeasureString(Eletext, FontF)
xa2 = xa2 + Int(TStr.Width - 4)
SelectObject(HpDC, hFontLabel1)
TextOut(HpDC, xa2, DH - 3, ChargeSign, Len(ChargeSign))
SelectObject(HpDC, hFontMIso)
' Each mass unit is Ao = 5 wide, so ticks for Io 0 to 20 span x 60 to 160 on the line y = Bo,
' which runs 10 units past each end.
MoveToEx(HpDC, BSL - 10, Bo, 0)
LineTo(HpDC, BSL + 20 * Ao + 10, Bo)
For Io = 0 To 20 'First set of mass tick marks on X axis
    xa = Ao * Io
    MoveToEx(HpDC, BSL + xa, Bo, 0)
    LineTo(HpDC, BSL + xa, Bo + 2)
Next
For Io = 0 To 20 Step 5
    xa = Ao * Io
    MoveToEx(HpDC, BSL + xa, Bo, 0)
    LineTo(HpDC, BSL + xa, Bo + 4)
Next
For Io = 0 To 20 Step 10
    xa = Ao * Io
    MoveToEx(HpDC, BSL + xa, Bo, 0)
    LineTo(HpDC, BSL + xa, Bo + 6)
    ' c shifts the label left by digit count: 6, 9 or 12 for one, two or three digits.
    If Do1 + Io < 10 Then c = 6 Else If Do1 + Io > 9 And Do1 + Io < 100 Then c = 9 Else c = 12
    Eletext = Str(Do1 + Io)
    TextOut(HpDC, BSL + xa - c, Bo + 6, Eletext, Len(Eletext))
Next
' vmultCont ends as the largest abundance; if it stays 0, a notice is written instead of the
' pattern.
vmultCont = 0
For Io = 1 To NIsot(Index)
If IsotAbund(Index, Io) > vmultCont Then vmultCont = IsotAbund(Index, Io)
Next
If vmultCont = 0 Then
    Eletext = "There is no Information"
    TextOut(HpDC, BSL - 10, 40, Eletext, Len(Eletext))
    Eletext = "about isotope abundances"
    TextOut(HpDC, BSL - 10, 50, Eletext, Len(Eletext))
    Eletext = "for this element in our files."
    TextOut(HpDC, BSL - 10, 60, Eletext, Len(Eletext))
    Eletext = "Sorry."
    TextOut(HpDC, BSL - 10, 70, Eletext, Len(Eletext))
Else
    ' Scaled so the largest abundance reaches 92 units above Bo = 110, that is y = 18; half the
    ' maximum reaches y = 64.
    vmultF = 92 / vmultCont
    For Io = 1 To NIsot(Index)
        ' Mass 37 with Do1 = 30 gives xa = 35, a line at x = 95.
        xa = Ao * (IsotMassNumb(Index, Io) - Do1)
        yi = Math.Round(Bo - vmultF * IsotAbund(Index, Io), 0)
        MoveToEx(HpDC, BSL + xa, Bo - 1, 0)
        LineTo(HpDC, BSL + xa, yi - 1)
        ' Every isotope equal to the maximum gets its mass written 16 units above its line top.
        If IsotAbund(Index, Io) = vmultCont Then
            If IsotMassNumb(Index, Io) < 10 Then c = 5 Else If IsotMassNumb(Index, Io) > 9 And IsotMassNumb(Index, Io) < 100 Then c = 8 Else c = 11
            Eletext = Str(IsotMassNumb(Index, Io))
            TextOut(HpDC, BSL + xa - c, yi - 16, Eletext, Len(Eletext))
        End If
    Next
End If
SelectObject(HpDC, hpc)
DeleteObject(hPen)
SelectObject(HpDC, h2)
DeleteObject(hFontMIso)
DeleteObject(hFontNum)
DeleteObject(hFontLabel1)
SetTextColor(HpDC, xtext) 'back to the old color
g.Dispose() : FontF.Dispose()
End Sub

''' <summary>
''' Reads an enhanced metafile from the clipboard, rerecords it into FilNamOrig at its own frame
''' size, copies that file to FilNamCopy and FilNamPic, and shows it in PictureBox2 and PictureBox3.
''' </summary>
Public Sub PasteFormulaPicture()
Dim FormulaStream As IO.MemoryStream
Dim lpemhMeta, lpemhMOrig As IntPtr
Dim hDCref2, hemf As IntPtr
Dim lpemhCopy As Integer
Dim RestoreClipboard As Boolean
If IsClipboardFormatAvailable(CF_ENHMETAFILE) = 0 Then
    MsgBox("There is no metafile picture in the clipboard!", MsgBoxStyle.Critical, "No Picture!")
    Exit Sub
End If
Form7.PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize
Form7.PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
Form7.PictureBox2.Image = Nothing
Form7.PictureBox3.Image = Nothing
' Lets the cleared boxes repaint before the clipboard is opened.
Application.DoEvents()
OpenClipboard(MDIParent1.Handle)
lpemhMOrig = CType(GetClipboardData(CF_ENHMETAFILE), IntPtr)
'=========Create Metafile Object
Try
    ' False keeps the Metafile object from deleting the clipboard's handle when it is disposed.
    FormulaMetafile = New Metafile(lpemhMOrig, False)
Catch ex As Exception
    Dim ss As String = "An exception has occurred. Check if the clipboard really contains a formula" & vbCrLf & "as a metafile (for instance, coming from ChemDraw or similar program)."
    MsgBox(ss)
    ' A failed wrap marks the clipboard to be emptied once the replay is done.
    RestoreClipboard = True
End Try
' Read while the clipboard is still open; rclFrame is in 0.01 mm and rclBounds in device units.
GetEnhMetaFileHeader(lpemhMOrig, Len(Mylpemh), Mylpemh)
lpemhMeta = lpemhMOrig
CloseClipboard()
SetRect(rectAreaClip, Mylpemh.rclFrame.LeftR, Mylpemh.rclFrame.TopR, Mylpemh.rclFrame.RightR, Mylpemh.rclFrame.BottomR)
'that contains a metafile with clipboard format "Enhanced Metafile" PasteFormulPicture reads the clipboard using API functions to get the lpenmmetafile
hDCref2 = GetDC(0)
hemf = CreateEnhMetaFile(hDCref2, FilNamOrig, rectAreaClip, 0)
If hemf <> 0 Then
    SetMapMode(hemf, MM_ANISOTROPIC)
    'Set the scale so that the drawing is proportional to the bounding rectangle.
    'Set the first extent to the overall metafile dimensions.
    SetWindowExtEx(hemf, rectAreaClip.RightR - rectAreaClip.LeftR, rectAreaClip.BottomR - rectAreaClip.TopR, 0)
    ' Window extent is the source frame size and viewport extent its device bounds, so replaying
    ' into rectAreaClip keeps the source proportions.
    SetViewportExtEx(hemf, Mylpemh.rclBounds.RightR - Mylpemh.rclBounds.LeftR, Mylpemh.rclBounds.BottomR - Mylpemh.rclBounds.TopR, 0)
    PlayEnhMetaFile(hemf, lpemhMeta, rectAreaClip)
Else
    MsgBox("NECA DE PITIBIRIBA")
End If
' Closing writes FilNamOrig to disk; DeleteEnhMetaFile frees only the handle, so the file remains
' for the copies below.
lpemhCopy = CloseEnhMetaFile(hemf)
DeleteEnhMetaFile(lpemhCopy)
ReleaseDC(0, hDCref2)
If RestoreClipboard = True Then
    EmptyClipboard()
    Clipboard.Clear()
End If
' Overwrites earlier copies; FilNamCopy is what MetaFileCreation plays into the spectrum.
My.Computer.FileSystem.CopyFile(FilNamOrig, FilNamCopy, True)
My.Computer.FileSystem.CopyFile(FilNamOrig, FilNamPic, True)
' The image reads its stream for as long as it lives, so it gets the file's bytes in memory and
' the file stays free for the next paste.
FormulaStream = New IO.MemoryStream(IO.File.ReadAllBytes(FilNamPic))
Dim NewBitFP As System.Drawing.Image
NewBitFP = System.Drawing.Image.FromStream(FormulaStream)
Form7.PictureBox2.Image = NewBitFP
' Both boxes share one Image object.
Form7.PictureBox3.Image = NewBitFP
' Read after the assignment, so these are the sizes PictureBox2 took when auto-sizing to the new
' picture.
FPOrigWidth = Form7.PictureBox2.Width
FPOrigHeight = Form7.PictureBox2.Height
End Sub

End Module
