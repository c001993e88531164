' Holds Form1's control fields: toolbar button items, two sets of menu items, list view column
' headers, two picture boxes and one further component. Each is a Friend WithEvents field that
' starts as Nothing, because no initializer or constructor is declared here.
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing
Imports SLF = System.Linq.Enumerable
Imports IOP = System.IO.Path
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Dim Form Menu Items"
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new instance to a
    ''' field moves those handlers to it automatically. The ButtonItem numbering is not sequential
    ''' and follows no declared order.
    ''' </summary>
    Friend WithEvents ButtonItem156 As ButtonItem
    Friend WithEvents ButtonItem157 As ButtonItem
    Friend WithEvents ButtonItem158 As ButtonItem
    Friend WithEvents ButtonItem99 As ButtonItem
    Friend WithEvents ButtonItem160 As ButtonItem
    Friend WithEvents ButtonItem161 As ButtonItem
    Friend WithEvents ButtonItem162 As ButtonItem
    Friend WithEvents ButtonItem159 As ButtonItem
    Friend WithEvents ButtonItem50 As ButtonItem
    Friend WithEvents ButtonItem163 As ButtonItem
    Friend WithEvents ButtonItem164 As ButtonItem
    Friend WithEvents ButtonItem165 As ButtonItem
    Friend WithEvents ButtonItem166 As ButtonItem
    Friend WithEvents ButtonItem167 As ButtonItem
    Friend WithEvents AlphabetizeMenuItem20 As ToolStripMenuItem
    ''' <summary>
    ''' A ColumnHeader shows only after it is added to a ListView's Columns collection, and the
    ''' displayed order follows that collection rather than the order of these declarations.
    ''' </summary>
    Friend WithEvents cmenutitle As ColumnHeader
    Friend WithEvents cstartups As ColumnHeader
    Friend WithEvents cmenucenter As ColumnHeader
    Friend WithEvents cdescription As ColumnHeader
    Friend WithEvents cmenuhide As ColumnHeader
    Friend WithEvents cicons As ColumnHeader
    Friend WithEvents ctextcolor As ColumnHeader
    Friend WithEvents cbackcolor As ColumnHeader
    Friend WithEvents crunstyle As ColumnHeader
    Friend WithEvents cadmin As ColumnHeader
    Friend WithEvents claunchatstart As ColumnHeader
    Friend WithEvents cpassword As ColumnHeader
    Friend WithEvents cprompt As ColumnHeader
    Friend WithEvents cmacro As ColumnHeader
    Friend WithEvents cdefaultdir As ColumnHeader
    Friend WithEvents cswitches As ColumnHeader
    Friend WithEvents ccommandline As ColumnHeader
    Friend WithEvents ToolStripMenuItem20 As ToolStripMenuItem
    Friend WithEvents small21 As PictureBox
    Friend WithEvents ToolStripMenuItem21 As ToolStripMenuItem
    Friend WithEvents small22 As PictureBox
    Friend WithEvents ButtonItem168 As ButtonItem
    Friend WithEvents ButtonItem169 As ButtonItem
    Friend WithEvents ButtonItem170 As ButtonItem
    Friend WithEvents ButtonItem171 As ButtonItem
    Friend WithEvents ButtonItem174 As ButtonItem
    Friend WithEvents ButtonItem175 As ButtonItem
    Friend WithEvents ButtonItem176 As ButtonItem
#End Region
    ''' <summary>
    ''' This field sits between two regions. Region directives only group lines in the editor, so
    ''' reusing the same region name below has no effect on compilation.
    ''' </summary>
    Friend WithEvents BcTrialVersion1 As Bestcode.BcTrialVersion
#Region "Dim Form Menu Items"
    Friend WithEvents ButtonItem32 As ButtonItem
    Friend WithEvents ButtonItem124 As ButtonItem
    Friend WithEvents ButtonItem172 As ButtonItem
    Friend WithEvents ButtonItem173 As ButtonItem

#End Region
End Class
