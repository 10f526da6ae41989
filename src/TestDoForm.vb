Imports System.Drawing.Printing

Partial Public Class TestDoForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Fields in this region are kept by the Windows Forms designer. It rewrites them when the form
    ''' is edited in the designer, so changes made by hand here can be lost.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach with Handles. Assigning a new control to one of these fields
    ''' moves those handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents TitLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every WithEvents field here, this stays Nothing until InitializeComponent assigns it,
    ''' so no code in the constructor may touch it before that call.
    ''' </summary>
    Friend WithEvents BtnEnd As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach this button directly, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents BtnJudge As System.Windows.Forms.Button

    ''' <summary>
    ''' Only InitializeSettings sets this field in the code shown, so it is Nothing until the
    ''' constructor reaches that call.
    ''' </summary>
    Private m_tFont As System.Drawing.Font

    ''' <summary>
    ''' The constructor runs three steps in a fixed order. InitializeComponent must come first,
    ''' because until it runs every WithEvents control field is Nothing and no Handles clause is
    ''' wired. InitializeSettings then reads the application settings. ResetControlValues runs last,
    ''' so anything it sets on the form replaces any value InitializeComponent gave the same
    ''' property.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' This runs before ResetControlValues, so m_tFont already holds the settings font when the
        ' form-level values are applied.
        InitializeSettings()
        ' The constructor is the only caller in the code shown. Calling it again later would just
        ' reapply the same icon and font.
        ResetControlValues()
    End Sub

    ''' <summary>
    ''' This sets properties on the form itself, not on individual controls. Child controls that
    ''' leave their Font unset take the form's Font as an ambient value, so one assignment restyles
    ''' the whole layout.
    ''' </summary>
    Private Sub ResetControlValues()
        ' My.Resources exposes resources compiled into the project, so the icon comes from the
        ' assembly rather than from a file beside the program.
        Me.Icon = My.Resources.PXFLoader
        ' A control whose Font was set explicitly keeps it. Only controls still inheriting from
        ' the form pick up this value.
        Me.Font = m_newFont
    End Sub

    ''' <summary>
    ''' Settings are read once here. m_tFont keeps what was read and does not follow later changes
    ''' to My.Settings.Font unless this method runs again.
    ''' </summary>
    Private Sub InitializeSettings()
        ' If no user value has been saved for this setting, My.Settings returns the default
        ' defined in the project settings.
        m_tFont = My.Settings.Font
    End Sub

    ''' <summary>
    ''' Six panels each hold eight group boxes with two radio buttons each. That gives 48 two-way
    ''' choices across RadioButton1 to RadioButton96.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Radio buttons inside one GroupBox are mutually exclusive, so checking one of a pair clears
    ''' the other. Moving a button to another container breaks that pairing.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The order of field declarations has no effect at run time, so the reversed numbering here
    ''' sets neither behaviour nor layout.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' From here on each GroupBox n is declared with RadioButton 2n-1 and RadioButton 2n. GroupBox8
    ''' gives 16-1 = 15 and 16, and GroupBox48 gives 95 and 96.
    ''' </summary>
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' GroupBox8 down to GroupBox2 are declared in descending order after GroupBox1, but each keeps
    ''' its own pair, as GroupBox7 with RadioButton13 and RadioButton14.
    ''' </summary>
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The second run, GroupBox9 to GroupBox16, is declared in ascending order with buttons 17 to
    ''' 32. GroupBox9 gives 18-1 = 17.
    ''' </summary>
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' GroupBox17 to GroupBox24 continue the same rule with buttons 33 to 48. GroupBox24 gives 47
    ''' and 48.
    ''' </summary>
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton37 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton38 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton39 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton40 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton41 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton42 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton43 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton44 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton45 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton46 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton47 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton48 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Panel numbers jump from 3 to 11 here while box and button numbers keep counting from 25 and
    ''' 49. Box numbers therefore can't be computed from panel numbers.
    ''' </summary>
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton49 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton50 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton51 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton52 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton53 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton54 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton55 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton56 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton57 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton58 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton59 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton60 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton61 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton62 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton63 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton64 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' GroupBox33 to GroupBox40 carry buttons 65 to 80. GroupBox33 gives 66-1 = 65.
    ''' </summary>
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton65 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton66 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton67 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton68 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton69 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton70 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton71 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton72 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton73 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton74 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton75 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton76 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton77 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton78 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton79 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton80 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The last radio panel, GroupBox41 to GroupBox48, carries buttons 81 to 96.
    ''' </summary>
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton81 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton82 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton83 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton84 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton85 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton86 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton87 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton88 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton89 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton90 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox46 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton91 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton92 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox47 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton93 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton94 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox48 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton95 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' RadioButton96 closes the set. 48 boxes of 2 buttons give 96, so an array covering every
    ''' choice needs 48 pairs or 96 slots.
    ''' </summary>
    Friend WithEvents RadioButton96 As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDO1 As System.Windows.Forms.Label
    Friend WithEvents lblDO2 As System.Windows.Forms.Label
    Friend WithEvents lblDO3 As System.Windows.Forms.Label
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox49 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each check button sits alone in its own group box, eight in all, declared from Button8 down
    ''' to Button1.
    ''' </summary>
    Friend WithEvents Button8 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each of these boxes follows GroupBox(57-k) with Button k. GroupBox50 gets Button7,
    ''' GroupBox56 gets 57-56 = Button1.
    ''' </summary>
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox51 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox53 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox54 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox55 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox56 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Button1 is the last check button declared. The eight buttons equal in count the eight boxes
    ''' declared for each radio panel.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' LabelDO3 to LabelDO1 follow this panel in descending order, the reverse of lblDO1 to lblDO3
    ''' above.
    ''' </summary>
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' These fields are separate from lblDO1 to lblDO3 above. Visual Basic names ignore case, so
    ''' only the prefix keeps the two sets apart.
    ''' </summary>
    Friend WithEvents LabelDO3 As System.Windows.Forms.Label
    Friend WithEvents LabelDO2 As System.Windows.Forms.Label
    Friend WithEvents LabelDO1 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox97 to GroupBox104 break the numbering pattern. Their labels run 26/27, 24/25, 22/23,
    ''' 20/21, 15/16, 6/14, 4/5 and 19/18/17, so no formula maps a box number to its label numbers.
    ''' </summary>
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox97 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox98 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox99 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox100 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox101 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Label6 and Label14 are declared together under GroupBox102 even though their numbers are far
    ''' apart. Code that walks labels by number will not visit them in box order.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox103 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox104 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox104 carries three labels, where every other box in this panel carries two.
    ''' </summary>
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panels 8, 9 and 10 hold eight boxes each with two labels, so 3 x 8 x 2 = 48 labels, numbered
    ''' Label28 to Label75.
    ''' </summary>
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' From GroupBox57 on, box n is declared with Label 2n-86 and Label 2n-85. GroupBox57 gives
    ''' 114-86 = 28 and 29, and GroupBox80 gives 74 and 75.
    ''' </summary>
    Friend WithEvents GroupBox57 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox58 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox59 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox60 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox61 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox62 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GroupBox63 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox64 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox65 to GroupBox72 continue the formula. GroupBox65 gives 130-86 = Label44 and
    ''' Label45.
    ''' </summary>
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox65 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox66 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox67 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GroupBox68 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents GroupBox69 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox70 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents GroupBox71 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents GroupBox72 As System.Windows.Forms.GroupBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox73 to GroupBox80 finish the formula with Label60 to Label75.
    ''' </summary>
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox73 As System.Windows.Forms.GroupBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents GroupBox74 As System.Windows.Forms.GroupBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox75 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents GroupBox76 As System.Windows.Forms.GroupBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents GroupBox77 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupBox78 As System.Windows.Forms.GroupBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents GroupBox79 As System.Windows.Forms.GroupBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents GroupBox80 As System.Windows.Forms.GroupBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label75 is the highest label number declared. Group box numbers jump from 56 to 57 for these
    ''' panels and from 80 to 97 for TableLayoutPanel17.
    ''' </summary>
    Friend WithEvents Label75 As System.Windows.Forms.Label
#End Region

#Region " ☆ 変数定義 "

    ' ﾌｫｰﾑ上で押されたボタンの Index 番号を保持する変数
    Private pIndex As Integer

#End Region
    '送信用レーザー設定値
    Dim sendWordData() As UInt16
    ''' <summary>
    ''' Like sendWordData, this array is declared without bounds and stays Nothing until it is
    ''' sized. Indexing it before allocation throws NullReferenceException.
    ''' </summary>
    Private ReadWordData() As UInt16

    '----- 個別コントロール用配列 -----
    Dim mLEDGroupBox() As GroupBox
    ''' <summary>
    ''' These control arrays are also unsized here. They must be allocated and filled before any
    ''' loop indexes them.
    ''' </summary>
    Dim mOUTGroupBox() As GroupBox
    ''' <summary>
    ''' Dim at class level means Private, so these arrays are reachable only inside this class,
    ''' unlike the Friend control fields.
    ''' </summary>
    Dim mRUTGroupBox() As GroupBox
    ''' <summary>
    ''' The array holds references to controls the form already contains. Storing a button here
    ''' neither creates it nor adds it to the form.
    ''' </summary>
    Dim mCheckButton() As Button
    ''' <summary>
    ''' After ReDim every element of a control array is Nothing, so a loop over it must check each
    ''' slot until every one has been filled.
    ''' </summary>
    Dim mTitGroupBox() As GroupBox
    ' Expected answer per cell, as getOption reads it: 1 = On (Short), 0 = Off (Open).
    Dim mLEDJudge() As Integer
    ''' <summary>
    ''' This array uses the same codes as mLEDJudge. ReDim without Preserve sets every element to
    ''' zero, so a newly sized array expects all Off/Open.
    ''' </summary>
    Dim mOUTJudge() As Integer
    ''' <summary>
    ''' Integer fields start at 0 when the form is created, so a check on mInit sees 0 until code
    ''' assigns it.
    ''' </summary>
    Dim mInit As Integer
    ''' <summary>
    ''' Int64 holds values an Integer cannot, such as 3,000,000,000, which is past Integer's limit
    ''' of 2,147,483,647.
    ''' </summary>
    Dim mTC As Int64
    ''' <summary>
    ''' This array is unsized like the buffers above. UShort is the same 16-bit unsigned type as
    ''' UInt16, so values move between them without conversion.
    ''' </summary>
    Dim mParm() As UShort
    ''' <summary>
    ''' UInt16 holds 0 to 65535. By default Visual Basic checks integer conversions, so assigning -1
    ''' or 65536 here throws OverflowException.
    ''' </summary>
    Dim mKind As UInt16
    ''' <summary>
    ''' This field is typed as Object, so the compiler does not check what is stored here or what is
    ''' called on it.
    ''' </summary>
    Dim mCMD As Object
    ''' <summary>
    ''' Like mNN below, this starts at 0 until code assigns it.
    ''' </summary>
    Dim mDONum As Integer
    Dim mNN As Integer
End Class
