' Shared constants, program-wide state and helper routines: function and error codes, data table
' column names, XML file names, address ranges, retry and wait counts and UI sizes sit beside
' module-level hashtables, data tables and XML documents that the rest of the program fills and
' reads. TParameter turns a raw integer (PCValue) into a display value, using the scaling chosen
' by Formula and the decimal places chosen by FloatPoint, and FormulaToPCValue runs the inverse.
' The lookup helpers read m_MessageHashtable, xmlItemsDoc, xmlComboboxDoc and
' m_BlockNameHashtable, so those must be loaded before they are called. The ChgDBItemTo functions
' map DBNull to zero or an empty string and report conversion failures in a message box. Option
' Strict Off lets several routines convert strings and objects implicitly, and those conversions
' throw on text that is not a number.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing.Printing
Imports System.Xml

Module Others

    ''' <summary>
    ''' The S suffix types each literal as Short; the constant conversion to Byte compiles because
    ''' every value fits in a byte.
    ''' </summary>
    Public Const FUNCTION_CODE_03 As Byte = &H3S
    Public Const FUNCTION_CODE_04 As Byte = &H4S
    Public Const FUNCTION_CODE_10 As Byte = &H10S
    Public Const FUNCTION_ERROR_CODE As Byte = &H80S
    Public Const FUNCTION_10_LENTH As Byte = 8
    Public Const FUNCTION_ERROR_LENTH As Byte = 5
    Public Const DATA_ARRAY_MAX As Byte = 128

    Public Const PCDATA_MAX As Long = 999999

    Public Const TIME_DATA_TYPE As Byte = 8

    ' Column Name Constant number
    Public Const COLUMN_ADRESS As String = "Adress"
    Public Const COLUMN_VALUE As String = "Value"
    Public Const COLUMN_PCVALUE As String = "PCValue"
    Public Const COLUMN_ABBRNAME As String = "AbbrName"
    Public Const COLUMN_NAME As String = "Name"
    Public Const COLUMN_MIN As String = "Min"
    Public Const COLUMN_MAX As String = "Max"
    Public Const COLUMN_INPMIN As String = "InpMin"
    Public Const COLUMN_INPMAX As String = "InpMax"
    Public Const COLUMN_FLOATPOINT As String = "FloatPoint"
    Public Const COLUMN_FORMULA As String = "Formula"
    Public Const COLUMN_BGCOLOR As String = "BGColor"
    Public Const COLUMN_RECALCULATION As String = "Recalculation"
    Public Const COLUMN_ATTRSTRING As String = "AttrString"
    Public Const COLUMN_DISCRIPTION As String = "Discription"

    ''' <summary>
    ''' These constants have no As clause, so each takes its type, String, from its literal.
    ''' </summary>
    Public Const COLUMN_BLOCK = "Block"
    ''' <summary>
    ''' Holds the same text as COLUMN_ADRESS, so either name selects the same column.
    ''' </summary>
    Public Const COLUMN_ADDRESS = "Adress"
    Public Const COLUMN_MINMAX = "MinMax"
    Public Const COLUMN_PERVALUE = "PerValue"
    Public Const COLUMN_UNIT = "Unit"
    Public Const COLUMN_RANGE = "Range"
    Public Const COLUMN_INITVALUE As String = "InitValue"
    Public Const COLUMN_NO As String = "No"
    Public Const COLUMN_DP As String = "dP"
    Public Const COLUMN_DPBIT As String = "dPBit"


    Public Const COLUMN_READONLY As String = "ReadOnly"
    Public Const COLUMN_MASK As String = "Mask"

    Public Const COLUMN_PXX As String = "PXXAbbrName"
    Public Const COLUMN_PXF As String = "PXFAbbrName"

    ' XML Read Abbr String
    Public Const ABBR_PVT As String = "PVt"
    Public Const ABBR_PVF As String = "PVF"
    Public Const ABBR_PVB As String = "PVb"
    ''' <summary>
    ''' TParameter compares FloatPoint with this exact text using case-sensitive Equals; a match
    ''' means the decimal count comes from Pvd instead of from FloatPoint's own digits.
    ''' </summary>
    Public Const ABBR_PVD As String = "PVd"
    Public Const ABBR_PVU As String = "PVU"

    Public Const ABBR_SVL As String = "SVL"
    Public Const ABBR_SVH As String = "SVH"


    Public Const ABBR_A1TP As String = "A1tP"
    Public Const ABBR_A2TP As String = "A2tP"
    Public Const ABBR_A3TP As String = "A3tP"
    Public Const ABBR_A4TP As String = "A4tP"
    Public Const ABBR_A5TP As String = "A5tP"
    Public Const ABBR_A6TP As String = "A6tP"
    Public Const ABBR_SPED As String = "SPEd"

    Public Const ABBR_FLO1 As String = "FLo1"
    Public Const ABBR_FLO2 As String = "FLo2"
    Public Const ABBR_CTRL As String = "CtRL"


    ''' <summary>
    ''' Unlike the constants above, these row indexes are writable fields and start at zero until
    ''' something assigns them.
    ''' </summary>
    Public ROW_PVT As Integer
    Public ROW_PVF As Integer
    Public ROW_PVB As Integer
    Public ROW_PVD As Integer
    Public ROW_PVU As Integer
    Public ROW_SVL As Integer
    Public ROW_SVH As Integer

    Public ROW_A1TP As Integer
    Public ROW_A2TP As Integer
    Public ROW_A3TP As Integer
    Public ROW_A4TP As Integer
    Public ROW_A5TP As Integer
    Public ROW_A6TP As Integer

    ''' <summary>
    ''' 32767 is the largest signed 16-bit value, and 65536 is 2^16, the number of distinct 16-bit
    ''' words.
    ''' </summary>
    Public Const MAXVALUE As Long = 32767
    Public Const MAXINT As Long = 65536

    ''' <summary>
    ''' A full-width tilde character, not the ASCII '~'.
    ''' </summary>
    Public Const FROMTO As String = "～"
    Public Const STREMPTY As String = ""
    Public Const KUBUN As String = ","
    Public Const KUBUN1 As String = ":"
    Public Const PRTKUBUN As String = ","
    Public Const DATATABLENAME As String = "dataTable"
    Public Const GRIDABBRNAME As String = "gridAbbrName"
    Public Const GRIDPARANAME As String = "gridParaName"
    Public Const GRIDCOMMENTNAME As String = "gridCommentName"
    Public Const GRIDRANGENAME As String = "gridRangeName"
    Public Const GRIDVALUENAME As String = "gridValueName"
    Public Const GRIDUNITNAME As String = "gridUnitName"
    Public Const GRIDMASKNAME As String = "gridMaskName"


    Public Const ERROR_NOTHING As Byte = 0
    Public Const ERROR_RESPONSENONE As Byte = 1
    Public Const ERROR_RESPONSENG As Byte = 2
    Public Const ERROR_CRC As Byte = 3
    Public Const ERROR_TimeOut As Byte = 4

    ''' <summary>
    ''' Declared as writable fields rather than Const, so text can be appended to them at run time.
    ''' </summary>
    Public CONSTVER As String = "PXF Parameter Loader Version "
    Public CONSTVER1 As String = "PXF Parameter Loader Version "
    Public Const CONSTPATH As String = ""
    ''' <summary>
    ''' Visual Basic strings have no escape sequences, so each of these file names really begins
    ''' with two backslash characters.
    ''' </summary>
    Public Const XMLGROUPFILE As String = "\\Group.XML"
    Public Const XMLMESSAGEFILE As String = "\\Messages.XML"
    Public Const XMLITEMFILE As String = "\\Itemes.XML"
    Public Const XMLPARAMETERFILE As String = "\\ParameterData.XML"
    Public Const XMLCOMBOBOXFILE As String = "\\ComboboxGroup.XML"
    Public Const PDFHELPFILE As String = "\\Help.mht"

    Public Const XMLPXRFILE As String = "\\PXR.XML"
    Public Const XMLPXGFILE As String = "\\PXG.XML"

    Public Const VERSTRING As String = "Ver:"
    Public Const PILCSTRING As String = "PILC:"
    Public Const SERNOSTRING As String = "SerNo:"
    Public Const E_LANG As String = "English"

    Public VerToolStripStatusLabel As String
    Public Const TREEITEMHEIGHT As Integer = 24
    Public Const GRIDROWHEIGHT As Integer = 28
    Public Const INPUTMAXVALUE As Long = 9999
    Public Const INPUTMINVALUE As Long = -1999
    ''' <summary>
    ''' Address and length pairs. 30071 + 20 = 30091, so the PILC block ends exactly where the
    ''' serial-number block starts.
    ''' </summary>
    Public Const MOD_ADR_VER As Long = 30017
    Public Const MOD_VER_LEN As Long = 4
    Public Const MOD_ADR_PILC As Long = 30071
    Public Const MOD_PILC_LEN As Long = 20
    Public Const MOD_ADR_SERNO As Long = 30091
    Public Const MOD_SERNO_LEN As Long = 10
    Public Const NO_ADRESS As Long = 99999
    Public Const AUTO_FIX_ADRESS As Long = 40900
    Public Const WORD_MAX As Integer = 60

    ''' <summary>
    ''' Starts at WORD_MAX (60) but is a writable field, so it can be lowered or raised after
    ''' startup.
    ''' </summary>
    Public RECVSENDWORD_MAX As Integer = WORD_MAX
    Public ERROR_ADRESS As Integer = 0

    Public Const COMP_VER As String = "F10 "

    Public SoftVer As String
    ''' <summary>
    ''' Message text keyed by item name and read by GetXMLMessage.
    ''' </summary>
    Public m_MessageHashtable As New Hashtable
    Public m_Language As String
    Public m_newFont As System.Drawing.Font

    ''' <summary>
    ''' GetXMLItem skips its search while xmlItemsDoc is Nothing. getXMLComboItem has no such check
    ''' and needs xmlComboboxDoc loaded first.
    ''' </summary>
    Public xmlItemsDoc As XmlDocument
    Public xmlComboboxDoc As XmlDocument

    Public m_PXRdataTable As New DataTable
    Public m_PXGdataTable As New DataTable

    Public m_PXRHashtable As New Hashtable
    Public m_PXGHashtable As New Hashtable
    Public m_PXRPXFHashtable As New Hashtable
    Public m_PXGPXFHashtable As New Hashtable
    Public m_ModeSelect As Integer

    Public EncodingCode As String = "utf-8"


    ''' <summary>
    ''' Each array holds six entries, one width per column.
    ''' </summary>
    Public gridColumnWidth() As Double = {40, 92, 200, 264, 50, 104}
    Public txtColumnWidth() As Double = {2, 8, 10, 42, 10, 34}

    Public otherWidth As Integer = 14
    Public otherHeight As Integer = 4

    Public splitterDistance As Integer = 146

    Public dataSplitterDistance1 As Integer = 10
    Public dataSplitterDistance2 As Integer = 26

    ''' <summary>
    ''' &amp;H9CB2 is 40114 in decimal. It is written in hex, while the other addresses in this
    ''' module are decimal.
    ''' </summary>
    Public Const FROMCTRLADRESS As Integer = &H9CB2
    Public Const FROMCTRLVALUE As Integer = 64
    Public m_dataTable As New DataTable
    Public m_BlockNameHashtable As New Hashtable
    ''' <summary>
    ''' Entry i equals 2^i, giving single-bit masks for bits 0 to 15 of a 16-bit word. UShort lets
    ''' the last entry, 32768, fit. Example: a word And m_dPBit(3) is nonzero exactly when its bit
    ''' of value 8 is set.
    ''' </summary>
    Public m_dPBit() As UShort = {1, 2, 4, 8, 16, 32, 64, 128, 256, 512, 1024, 2048, 4096, 8192, 16384, 32768}

    Public m_prtNewFont As Font

    Public SelectStationItem As String = "1"
    Public Const RETRYNUM As Integer = 3
    Public Const RECVWAITNUM As Integer = 400
    Public Const SENDWAITNUM As Integer = 400
    Public Const SENDWAITTIME As Integer = 1
    Public Const RECVWAITTIME As Integer = 1
    Public Const WAITTIME As Integer = 2
    Public Const WAITNUM As Integer = 200
    Public Const SENDSLEEPTIME As Integer = 50

    Public READONLY_BK_COLOR As Integer = 0
    Public COMPARE_BK_COLOR As Integer = 1
    Public PVD_BK_COLOR As Integer = 2
    Public READONLY_ITEM_COLOR As Integer = 0
    Public NORMAL_ITEM_COLOR As Integer = 1
    Public UPDATE_ITEM_COLOR As Integer = 2
    Public ERROR_ITEM_COLOR As Integer = 3

    ''' <summary>
    ''' These are full addresses. ChangeAdress turns PVT_ADRESS 40341 into 340.
    ''' </summary>
    Public SCC_ADRESS As Long = 40908
    Public PVT_ADRESS As Long = 40341
    Public SVL_ADRESS As Long = 40349

    ''' <summary>
    ''' Used by FormatValue for formula 8, and by Formula8ToPCValue, which splits this two-decimal
    ''' text on its '.'.
    ''' </summary>
    Public TIME_FORMAT As String = "0.00"
    Public PXFvbTab As String = ""

    ''' <summary>
    ''' Holds one parameter as both a raw integer (PCValue) and a display value (Value).
    ''' FormulaToValue goes from raw to display, FormulaToPCValue goes back, and FormatValue and
    ''' FormulaRound work on the stored Value.
    ''' </summary>
    Public Class TParameter
        ''' <summary>
        ''' Pvf and Pvb are the upper and lower ends of the span used by formulas 1 and 2. Pvd is
        ''' the decimal count used when FloatPoint is the PVd text.
        ''' </summary>
        Private m_Pvf As Long = 0
        Private m_Pvb As Long = 0
        Private m_Pvd As Integer = 0
        Private m_AbbrName As String
        Private m_Value As Double = 0
        ''' <summary>
        ''' Scratch copy that lets FormulaToPCValue put m_Value back after temporarily scaling it.
        ''' </summary>
        Private mtValue As Double = 0
        Private m_PCValue As Long = 0
        ''' <summary>
        ''' Starts as Nothing. FormulaToValue, FormulaRound and FormulaToPCValue call Equals on it,
        ''' so it must be assigned before any of those methods runs.
        ''' </summary>
        Private m_FloatPoint As String
        Private m_Min As Long = 0
        Private m_Max As Long = 0
        Private m_InpMin As Double = 0
        Private m_InpMax As Double = 0
        Private m_Formula As Integer = 0
        Private m_Unit As String = ""
        Private m_Range As String = ""

        Public Property Pvf() As Long
            Get
                Return m_Pvf
            End Get
            Set(ByVal Value As Long)
                m_Pvf = Value
            End Set
        End Property

        Public Property Pvb() As Long
            Get
                Return m_Pvb
            End Get
            Set(ByVal Value As Long)
                m_Pvb = Value
            End Set
        End Property

        Public Property Pvd() As Integer
            Get
                Return m_Pvd
            End Get
            Set(ByVal Value As Integer)
                m_Pvd = Value
            End Set
        End Property

        Public Property AbbrName() As String
            Get
                Return m_AbbrName
            End Get
            Set(ByVal Value As String)
                m_AbbrName = Value
            End Set
        End Property

        ''' <summary>
        ''' Written by FormulaToValue and FormulaRound, and read as the input of FormulaToPCValue
        ''' and FormatValue.
        ''' </summary>
        Public Property Value() As Double
            Get
                Return m_Value
            End Get
            Set(ByVal Value As Double)
                m_Value = Value
            End Set
        End Property

        Public Property PCValue() As Long
            Get
                Return m_PCValue
            End Get
            Set(ByVal Value As Long)
                m_PCValue = Value
            End Set
        End Property

        Public Property FloatPoint() As String
            Get
                Return m_FloatPoint
            End Get
            Set(ByVal Value As String)
                m_FloatPoint = Value
            End Set
        End Property

        Public Property Min() As Long
            Get
                Return m_Min
            End Get
            Set(ByVal Value As Long)
                m_Min = Value
            End Set
        End Property

        Public Property Max() As Long
            Get
                Return m_Max
            End Get
            Set(ByVal Value As Long)
                m_Max = Value
            End Set
        End Property

        Public Property InpMin() As Double
            Get
                Return m_InpMin
            End Get
            Set(ByVal Value As Double)
                m_InpMin = Value
            End Set
        End Property

        Public Property InpMax() As Double
            Get
                Return m_InpMax
            End Get
            Set(ByVal Value As Double)
                m_InpMax = Value
            End Set
        End Property

        Public Property Formula() As Integer
            Get
                Return m_Formula
            End Get
            Set(ByVal Value As Integer)
                m_Formula = Value
            End Set
        End Property

        Public Property Unit() As String
            Get
                Return m_Unit
            End Get
            Set(ByVal Value As String)
                m_Unit = Value
            End Set
        End Property

        Public Property Range() As String
            Get
                Return m_Range
            End Get
            Set(ByVal Value As String)
                m_Range = Value
            End Set
        End Property


        ''' <summary>
        ''' Maps a raw 0 to 10000 value linearly onto Pvb to Pvf. Example: Pvb -100, Pvf 500,
        ''' PCValue 2500 gives 2500*600/10000 - 100 = 50. Long overflow in the product throws and
        ''' yields 0.
        ''' </summary>
        Public Function Formula1ToValue() As Double
            Dim mValue As Double

            Try
                mValue = (m_PCValue * (m_Pvf - m_Pvb)) / 10000 + m_Pvb
            Catch ex As Exception
                mValue = 0
            End Try

            Return mValue
        End Function

        ''' <summary>
        ''' The same span scaling as formula 1 without adding Pvb. With the numbers above it gives
        ''' 150.
        ''' </summary>
        Public Function Formula2ToValue() As Double
            Dim mValue As Double

            Try
                mValue = (m_PCValue * (m_Pvf - m_Pvb)) / 10000
            Catch ex As Exception
                mValue = 0
            End Try

            Return mValue
        End Function

        ''' <summary>
        ''' The / operator does floating-point division, so a raw 1234 gives 123.4 here, 12.34 for
        ''' formula 4, 1.234 for formula 6 and 0.1234 for formula 7.
        ''' </summary>
        Public Function Formula3ToValue() As Double
            Return m_PCValue / 10
        End Function

        Public Function Formula4ToValue() As Double
            Return m_PCValue / 100
        End Function

        Public Function Formula6ToValue() As Double
            Return m_PCValue / 1000
        End Function

        Public Function Formula7ToValue() As Double
            Return m_PCValue / 10000
        End Function

        ''' <summary>
        ''' Integer division gives the whole part and the remainder below 60 becomes two decimal
        ''' digits. Example: 125 gives 2 + 5/100 = 2.05, not 2 + 5/60.
        ''' </summary>
        Public Function Formula8ToValue() As Double
            Return m_PCValue \ 60 + (m_PCValue Mod 60) / 100
        End Function

        ''' <summary>
        ''' Picks the raw-to-display scaling by Formula number. Any number without a case, including
        ''' 5, passes PCValue through unchanged.
        ''' </summary>
        Public Function FormulaToValue() As Double
            Dim mValue As Double
            Dim mFloatPoint As Integer

            Select Case m_Formula
                Case 1
                    mValue = Formula1ToValue()
                Case 2
                    mValue = Formula2ToValue()
                Case 3
                    mValue = Formula3ToValue()
                Case 4
                    mValue = Formula4ToValue()
                Case 6
                    mValue = Formula6ToValue()
                Case 7
                    mValue = Formula7ToValue()
                Case 8
                    mValue = Formula8ToValue()
                Case Else
                    mValue = m_PCValue
            End Select

            ' Formula 8 already yields two decimals, so it skips both the PVd shift and the
            ' rounding below.
            If m_Formula <> 8 Then
                If m_FloatPoint.Equals(ABBR_PVD) Then
                    ' In the PVd case the value is shifted by 10^Pvd and not rounded. Example:
                    ' formula 3, PCValue 1230, Pvd 1 gives 123 / 10 = 12.3.
                    mValue = mValue / 10 ^ m_Pvd
                Else
                    Try
                        ' An implicit String to Integer conversion under Option Strict Off.
                        ' Non-numeric text throws and is treated as 0 decimals.
                        mFloatPoint = m_FloatPoint
                    Catch ex As Exception
                        mFloatPoint = 0
                    End Try
                    ' AwayFromZero rounds 0.25 to one digit as 0.3. The default banker's rounding
                    ' would give 0.2.
                    mValue = System.Math.Round(mValue, mFloatPoint, MidpointRounding.AwayFromZero)
                End If
            End If

            ' Caches the result so FormatValue and FormulaRound work on the same value.
            m_Value = mValue
            Return mValue
        End Function

        ''' <summary>
        ''' Formats the stored m_Value without recomputing it, so FormulaToValue or the Value setter
        ''' must run first. One to three decimals use a fixed pattern. Any other count, including 0,
        ''' goes through CLng, which rounds halves to even: 2.5 becomes "2" and 3.5 becomes "4".
        ''' Formula 8 always uses TIME_FORMAT.
        ''' </summary>
        Public Function FormatValue() As String

            If m_Formula <> 8 Then
                Dim mFloatPoint As Integer

                Select Case m_FloatPoint
                    Case ABBR_PVD
                        mFloatPoint = m_Pvd
                    Case Else
                        Try
                            mFloatPoint = m_FloatPoint
                        Catch ex As Exception
                            mFloatPoint = 0
                        End Try
                End Select

                Select Case mFloatPoint
                    Case 1
                        Return Format(m_Value, "0.0")
                    Case 2
                        Return Format(m_Value, "0.00")
                    Case 3
                        Return Format(m_Value, "0.000")
                    Case Else
                        Return CLng(m_Value).ToString
                End Select

            End If

            Return Format(m_Value, TIME_FORMAT)

        End Function

        ''' <summary>
        ''' Rounds m_Value in place to its display precision: Pvd digits for PVd, FloatPoint digits
        ''' otherwise, and 2 for formula 8. Unlike FormulaToValue, the PVd case rounds instead of
        ''' dividing. Example: 1.25 with FloatPoint "1" becomes 1.3.
        ''' </summary>
        Public Function FormulaRound() As Double
            Dim mFloatPoint As Integer
            Dim mValue As Double = 0

            If m_Formula <> 8 Then
                mFloatPoint = 0
                If m_FloatPoint.Equals(ABBR_PVD) Then
                    mFloatPoint = m_Pvd
                Else
                    Try
                        mFloatPoint = m_FloatPoint
                    Catch ex As Exception
                        mFloatPoint = 0
                    End Try
                End If
            Else
                mFloatPoint = 2
            End If

            mValue = System.Math.Round(m_Value, mFloatPoint, MidpointRounding.AwayFromZero)
            m_Value = mValue

            Return mValue
        End Function

        ''' <summary>
        ''' Inverse of formula 1. Example: Pvb -100, Pvf 500, Value 50 gives 150*10000/600 = 2500.
        ''' When Pvf equals Pvb, the Double division gives infinity or NaN instead of throwing, so
        ''' this returns True. The failure then shows up only when FormulaToPCValue converts the
        ''' result to Long.
        ''' </summary>
        Public Function Formula1ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                mValue = System.Math.Round(((m_Value - m_Pvb) * 10000) / (m_Pvf - m_Pvb), 0, MidpointRounding.AwayFromZero)
            Catch ex As Exception
                bRetOK = False
            End Try
            Return bRetOK
        End Function

        ''' <summary>
        ''' Inverse of formula 2: 150 with the span above gives 150*10000/600 = 2500.
        ''' </summary>
        Public Function Formula2ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                mValue = System.Math.Round((m_Value * 10000) / (m_Pvf - m_Pvb), 0, MidpointRounding.AwayFromZero)
            Catch ex As Exception
                bRetOK = False
            End Try

            Return bRetOK
        End Function

        ''' <summary>
        ''' The product may keep a fraction, for example 12.34*10 = 123.4. FormulaToPCValue rounds
        ''' it to a whole number afterwards.
        ''' </summary>
        Public Function Formula3ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                mValue = m_Value * 10
            Catch ex As Exception
                bRetOK = False
            End Try

            Return bRetOK
        End Function

        Public Function Formula4ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                mValue = m_Value * 100
            Catch ex As Exception
                bRetOK = False
            End Try

            Return bRetOK
        End Function

        Public Function Formula6ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                mValue = m_Value * 1000
            Catch ex As Exception
                bRetOK = False
            End Try

            Return bRetOK
        End Function

        Public Function Formula7ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                mValue = m_Value * 10000
            Catch ex As Exception
                bRetOK = False
            End Try

            Return bRetOK
        End Function

        ''' <summary>
        ''' Inverse of Formula8ToValue. Formats Value as "0.00", splits it at '.', rejects a whole
        ''' part above 99 or a two-digit fraction above 59, and returns whole*60 + fraction.
        ''' Example: 2.05 gives 2*60 + 5 = 125, and 1.75 fails because 75 &gt; 59.
        ''' </summary>
        Public Function Formula8ToPCValue(ByRef mValue As Double) As Boolean
            Dim bRetOK As Boolean = True

            Try
                Dim mTemp As String() = Format(m_Value, TIME_FORMAT).Split("."c)
                If CLng(mTemp(0)) > 99 Then
                    bRetOK = False
                    GoTo ExitHere
                End If
                If mTemp.Length > 1 Then
                    If CLng(mTemp(1)) > 59 Then
                        bRetOK = False
                        GoTo ExitHere
                    End If
                End If

                ' Covers text that contains no '.', where the whole part is the only piece.
                If mTemp.Length <= 1 Then
                    mValue = CLng(mTemp(0)) * 60
                Else
                    mValue = CLng(mTemp(0)) * 60 + CLng(mTemp(1))
                End If

            Catch ex As Exception
                bRetOK = False
            End Try

' The GoTo jumps land here, leaving mValue as passed in and returning False.
ExitHere:
            Return bRetOK
        End Function

        ''' <summary>
        ''' Saves m_Value, undoes any PVd shift, applies the inverse formula for Formula, and
        ''' restores m_Value. On success it rounds away from zero and stores the result in both
        ''' mretValue and m_PCValue. On failure both stay 0. Example: PVd with Pvd 1, formula 3,
        ''' Value 12.3 gives 123 * 10 = 1230. FormulaToValue maps 1230 back to 12.3.
        ''' </summary>
        Public Function FormulaToPCValue(ByRef mretValue As Long) As Boolean
            Dim mValue As Double = 0
            Dim bRetOK As Boolean = True
            mretValue = 0

            Try
                mtValue = m_Value
                mValue = 0
                m_PCValue = 0

                If m_Formula <> 8 Then
                    If m_FloatPoint.Equals(ABBR_PVD) Then
                        ' Multiplies by 10^Pvd to undo the division FormulaToValue applies for PVd
                        ' before the formula's own scaling.
                        m_Value = m_Value * 10 ^ m_Pvd
                    End If
                End If

                Select Case m_Formula
                    Case 1
                        bRetOK = Formula1ToPCValue(mValue)
                    Case 2
                        bRetOK = Formula2ToPCValue(mValue)
                    Case 3
                        bRetOK = Formula3ToPCValue(mValue)
                    Case 4
                        bRetOK = Formula4ToPCValue(mValue)
                    Case 6
                        bRetOK = Formula6ToPCValue(mValue)
                    Case 7
                        bRetOK = Formula7ToPCValue(mValue)
                    Case 8
                        bRetOK = Formula8ToPCValue(mValue)
                    Case Else
                        mValue = m_Value
                End Select

                ' Restored before the result is checked, so Value is unchanged whether or not the
                ' conversion succeeded.
                m_Value = mtValue
                If bRetOK Then
                    ' The rounded Double is converted implicitly to Long. NaN, infinity or an
                    ' out-of-range value throws here and is caught, returning False.
                    mretValue = System.Math.Round(mValue, 0, MidpointRounding.AwayFromZero)
                    m_PCValue = mretValue
                End If

            Catch ex As Exception
                bRetOK = False

            End Try

            Return bRetOK
        End Function

        ''' <summary>
        ''' Pads len zeros in front so Substring's start index is never negative, then keeps the
        ''' rightmost len characters. Higher bits are dropped. Example: 5 with len 8 gives
        ''' "00000000101", then "00000101". Negative values use the 64-bit two's-complement digits,
        ''' so -1 with len 4 gives "1111".
        ''' </summary>
        Public Function ChangeToBinary(ByVal mValue As Long, ByVal len As Integer) As String
            Dim retBinary As String
            Dim mBinary As String = ""
            Dim i As Integer

            For i = 0 To len - 1
                mBinary = mBinary & "0"
            Next

            mBinary = mBinary & Convert.ToString(mValue, 2)
            retBinary = mBinary.Substring(mBinary.Length - len, len)

            Return retBinary
        End Function

    End Class

    Public Sub LogWrite(ByVal logLine As Object)

    End Sub

    ''' <summary>
    ''' Blocks the calling thread for tTime milliseconds, processing pending window messages just
    ''' before and just after the wait. No messages are handled during the sleep itself.
    ''' </summary>
    Public Sub Sleep(ByVal tTime As Long)
        My.Application.DoEvents()
        System.Threading.Thread.Sleep(tTime)
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A missing key makes the Hashtable indexer return Nothing rather than throw, so the result is
    ''' then Nothing, not "". A Nothing key throws ArgumentNullException, which shows a message box
    ''' and returns "".
    ''' </summary>
    Public Function GetXMLMessage(ByVal mItem As String) As String
        Dim mMessage As String = ""

        Try
            mMessage = m_MessageHashtable(mItem)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try

        Return mMessage
    End Function

    ''' <summary>
    ''' Scans every setting element anywhere in the document and takes the first whose name
    ''' attribute equals mItem, compared case-sensitively. It returns that element's text attribute
    ''' and passes tooltiptext back through mToolTip. An absent attribute reads as "".
    ''' </summary>
    Public Function GetXMLItem(ByVal mItem As String, ByRef mToolTip As String) As String
        Dim mMessage As String = ""

        Try
            ' Cleared first so a caller never sees tooltip text from a previous call when the
            ' document is not loaded or nothing matches.
            mToolTip = ""

            If Not xmlItemsDoc Is Nothing Then
                For Each settingNode As XmlNode In xmlItemsDoc.SelectNodes("//setting")
                    Dim settingElement As XmlElement = DirectCast(settingNode, XmlElement)
                    If settingElement.GetAttribute("name").Equals(mItem) Then
                        mMessage = settingElement.GetAttribute("text")
                        mToolTip = settingElement.GetAttribute("tooltiptext")
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            ' The box title comes from the message table, so failures here also depend on
            ' m_MessageHashtable.
            MsgBox(ex.Message, MsgBoxStyle.Critical, GetXMLMessage("FormTitle"))
        End Try

        Return mMessage
    End Function

    ''' <summary>
    ''' Finds the ComboboxGroup whose ID is major, then the first Major child whose inclusive
    ''' StartNo to EndNo range contains mNo. It then returns the Name of the child at position mNo -
    ''' StartNo, provided that child is a Details node. Example: StartNo 10 and mNo 12 read child
    ''' index 2. A group with that ID must exist: otherwise SelectSingleNode returns Nothing, and
    ''' the HasChildNodes call throws with nothing here to catch it.
    ''' </summary>
    Public Function getXMLComboItem(ByVal major As Integer, ByVal mNo As Integer) As String
        Dim startNo As Integer
        Dim minor As XmlNode
        Dim majorNode As XmlNode
        Dim endNo As Integer
        Dim nodelist As XmlNodeList
        Dim node As XmlNode
        Dim i As Integer
        Dim j As Integer
        Dim startIndex As Integer

        majorNode = Nothing

        minor = xmlComboboxDoc.SelectSingleNode("//ComboboxGroup[@ID='" & major.ToString & "']")
        If minor.HasChildNodes Then
            nodelist = minor.ChildNodes
            For i = 0 To nodelist.Count - 1
                node = minor.ChildNodes(i)
                If node.Name.Equals("Major") Then
                    startNo = CInt(node.Attributes("StartNo").Value)
                    endNo = CInt(node.Attributes("EndNo").Value)
                    If mNo >= startNo And mNo <= endNo Then
                        majorNode = node
                        startIndex = startNo
                        Exit For
                    End If
                End If
            Next
        End If

        If Not majorNode Is Nothing Then
            If majorNode.HasChildNodes Then
                nodelist = majorNode.ChildNodes
                For j = 0 To nodelist.Count - 1
                    node = majorNode.ChildNodes(j)
                    If node.Name.Equals("Details") Then
                        ' j counts every child node, not only Details nodes, so Details nodes must
                        ' be listed in order starting from the first child for positions to line
                        ' up.
                        If mNo = (startIndex + j) Then
                            Return node.Attributes(COLUMN_NAME).Value
                        End If
                    End If

                Next
            End If

        End If

        ' Reached when no range contains mNo or the position holds no Details node.
        Return ""
    End Function

    ''' <summary>
    ''' Nothing or "" gives 0. Any other text converts implicitly under Option Strict Off using the
    ''' current culture, so "12.5" becomes 12.5. Non-numeric text throws, and nothing here catches
    ''' it.
    ''' </summary>
    Public Function StringToDouble(ByVal mItem As String) As Double
        Dim Ret As Double = 0

        If Not IsNothing(mItem) AndAlso Not mItem.Equals("") Then
            Ret = mItem
        End If

        Return Ret
    End Function


    ''' <summary>
    ''' DBNull gives 0. Otherwise the object converts implicitly, so a Double halfway between
    ''' integers rounds to even (2.5 gives 2). A failed conversion shows the exception in a message
    ''' box and returns 0.
    ''' </summary>
    Public Function ChgDBItemToLong(ByVal cItem As Object) As Long
        Dim Value As Long

        Try
            If IsDBNull(cItem) Then
                Value = 0
            Else
                Value = cItem
            End If
        Catch ex As Exception
            Value = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        Return Value

    End Function


    ''' <summary>
    ''' Values outside -32768 to 32767 throw on conversion, so 40000 becomes 0 after a message box.
    ''' </summary>
    Public Function ChgDBItemToShort(ByVal cItem As Object) As Short
        Dim Value As Short

        Try
            If IsDBNull(cItem) Then
                Value = 0
            Else
                Value = cItem
            End If
        Catch ex As Exception
            Value = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        Return Value

    End Function

    ''' <summary>
    ''' CUShort rejects negative values and values above 65535, so -1 becomes 0 after a message box.
    ''' </summary>
    Public Function ChgDBItemToUShort(ByVal cItem As Object) As UShort

        Dim Value As UShort

        Try
            If IsDBNull(cItem) Then
                Value = 0
            Else
                Value = CUShort(cItem)
            End If
        Catch ex As Exception
            Value = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        Return Value

    End Function

    Public Function ChgDBItemToInt(ByVal cItem As Object) As Integer

        Dim Value As Integer

        Try
            If IsDBNull(cItem) Then
                Value = 0
            Else
                Value = cItem
            End If
        Catch ex As Exception
            Value = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        Return Value

    End Function

    Public Function ChgDBItemToDouble(ByVal cItem As Object) As Double
        Dim Value As Double

        Try
            If IsDBNull(cItem) Then
                Value = 0.0
            Else
                Value = cItem
            End If
        Catch ex As Exception
            Value = 0.0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
        Return Value
    End Function

    ''' <summary>
    ''' Non-string values take their text form, so Integer 5 gives "5". A Nothing item converts to
    ''' Nothing, not "".
    ''' </summary>
    Public Function ChgDBItemToString(ByVal cItem As Object) As String
        Dim Value As String

        Try
            If IsDBNull(cItem) Then
                Value = ""
            Else
                Value = cItem
            End If
        Catch ex As Exception
            Value = ""
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try

        Return Value

    End Function

    ''' <summary>
    ''' Mod binds tighter than minus, so this is (mAdress Mod 10000) - 1. Example: 40341 gives 340,
    ''' 30017 gives 16, and 40000 gives -1.
    ''' </summary>
    Public Function ChangeAdress(ByVal mAdress As Long) As Long
        Return mAdress Mod 10000 - 1
    End Function

    ''' <summary>
    ''' A missing id gives "". A Nothing id makes the Hashtable indexer throw, which this function
    ''' does not catch.
    ''' </summary>
    Public Function GetBlockName(ByVal id As String) As String
        Dim retValue As String = ""

        If m_BlockNameHashtable(id) Is Nothing Then
            Return retValue
        End If

        retValue = m_BlockNameHashtable(id).ToString

        Return retValue
    End Function

    ''' <summary>
    ''' Linear search using each item's Equals, so a match needs a String item with exactly the same
    ''' text. The result is 0 both when the first item matches and when no item matches.
    ''' </summary>
    Public Function GetIndexByString(ByVal cItem As DataGridViewComboBoxCell.ObjectCollection, ByVal value As String) As Long
        Dim mRtn As Long = 0
        Dim i As Long

        Try
            For i = 0 To cItem.Count - 1
                If cItem(i).Equals(value) Then
                    Return i
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try

        Return mRtn
    End Function
End Module
