Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports IntraSell_DLL.FunctionsVars

''' <summary>
''' Modul zum steuern des Designs von Oberflächen.
''' Es können Formulare, Buttons, Textboxen oder auch Panel eingefärbt werden.
''' Verwendet im Formular Shown des Hauptformulars folgenden Aufruf: <c>ModuleStyle.StyleForm(Me)</c>
''' Da dieses formular (Formular als Parameter mit ByRef übergeben wird, können die meisten (auch neuangelegten)
''' Kindelemente an dieser Stelle auch gefärbt werden.
''' Das Black Design wird über den Wert DESIGN_BLACK ein- oder ausgeschaltet.
''' </summary>
'''<seealso cref="BrameVik">Funktionsmodul</seealso> zum Einfärben von Formularen <seealso cref="System.Windows.Forms.Form">Form</seealso>
''' <example>
''' Verwendung im FormShown-Event eins Fromulars:
''' <code>ModuleStyle.StyleForm(Me)</code>
'''Weitere verwendung von Style Prozeduren und Funktionen:
'''	<code> 
'''         'Einfärben eines Buttons
'''         ModuleStyle.StyleButton(Me.btnSave)
'''         'Einfärben eines Panels
'''         ModuleStyle.StylePanel(Me.Panel1)
'''         'Einfärben eines Datagrid
'''         ModuleStyle.StyleDataGrid(Me.dgSearch)
'''         'Einfärben eines Formulars
'''         ModuleStyle.StyleForm(Me)
''' </code>
''' </example> 
Public Module ModuleStyle
    ''' <summary>
    ''' These are declared without a type, so they are Objects. The same Font instance is assigned
    ''' to every styled control.
    ''' </summary>
    Public Font = New Font("Century Gothic", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
	Public ForeColor = Color.FromArgb(225, 230, 232)
    Public BackColor = Color.FromArgb(45, 43, 44)
    Public BackColor2 = Color.FromArgb(78, 76, 77)
    ''' <summary>
    ''' The flag is read on every call. Switching DESIGN_BLACK only affects controls styled
    ''' afterwards; controls styled earlier keep their colours. Without the setting, controls stay
    ''' unchanged.
    ''' </summary>
    Function UseBlackDesign() As Boolean
        Return VarValue_Default("DESIGN_BLACK", False)
    End Function
	Public Sub StyleForm(ByRef frm As Form)
        If Not UseBlackDesign() Then Exit Sub
        frm.Font = Font
		frm.ForeColor = ForeColor
		frm.BackColor = BackColor
	End Sub

	Public Sub Style(ByRef frm As Control)
        If Not UseBlackDesign() Then Exit Sub
        frm.Font = Font
		frm.ForeColor = ForeColor
		frm.BackColor = BackColor
	End Sub
	Public Sub StylePanel(ByRef panel As Control)
        If Not UseBlackDesign() Then Exit Sub
        Style(panel)
	End Sub
	''' <summary>
	''' Pass changeForeColor False to keep the button's text colour. The flat style lets the dark
	''' back colour show instead of the system button look.
	''' </summary>
	Public Sub StyleButton(ByRef frm As Button, Optional changeForeColor As Boolean = True)
        If Not UseBlackDesign() Then Exit Sub
		frm.Font = Font
		If changeForeColor Then frm.ForeColor = ForeColor
		frm.BackColor = BackColor
		frm.FlatStyle = FlatStyle.Flat
	End Sub

	''' <summary>
	''' Only the background and the default row cell style are replaced. Any earlier row style
	''' settings are lost, and headers keep their own style.
	''' </summary>
	Public Sub StyleDataGrid(ByVal dataGrid As DataGridView)
        If Not UseBlackDesign() Then Exit Sub
        dataGrid.BackgroundColor = BackColor
		Dim CellStyle = New DataGridViewCellStyle()
		CellStyle.BackColor = BackColor
		CellStyle.ForeColor = ForeColor
		dataGrid.RowsDefaultCellStyle = CellStyle
	End Sub


	Private Sub FormBeautifulDesign_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If Not UseBlackDesign() Then Exit Sub
        ' The gradient axis is fixed at 1920 pixels, whatever the form size. Smaller forms
        ' therefore show only the start of the gradient.
        Dim gradientbrush As Drawing2D.LinearGradientBrush = New LinearGradientBrush(New PointF(0, 0), New Point(1920, 1920), BackColor, BackColor2)
		e.Graphics.FillRectangle(gradientbrush, e.ClipRectangle)

	End Sub

	Public Sub StyleMenu(ByVal menuStrip1 As MenuStrip)
        If Not UseBlackDesign() Then Exit Sub
        menuStrip1.BackColor = BackColor
		menuStrip1.ForeColor = ForeColor

	End Sub
End Module
