' Declares the designer-owned half of a Windows Forms window: a few class-level constants, and the
' buttons, text boxes, menu items and dialogs that the rest of the partial class builds and
' responds to. Every control field is declared WithEvents, so any method in the partial class can
' bind to a control's events with a Handles clause instead of calling AddHandler. The
' DesignerGenerated attribute marks the class as belonging to the Windows Forms designer, which
' rewrites the region below when the layout is edited, so hand changes inside that region can be
' lost.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Const PW As String = "314159265358979"
    Private Const DW As String = "271828182845905"
    Private Const MAXEXPRLIST As Integer = 101

    ''' <summary>
    ''' Each pipe-separated pair is a label and its wildcard pattern, giving six choices in order:
    ''' txt, bas, vbs, ub, rb, then all files. A file dialog's FilterIndex counts these pairs from
    ''' 1, so index 6 selects all files, and inserting or reordering pairs changes which entry a
    ''' stored index picks. Being Public, other classes can assign the same string to their own
    ''' dialogs.
    ''' </summary>
    Public Const MYFILTER As String = "txtファイル(*.txt)|*.txt|basファイル(*.bas)|*.bas|vbsファイル(*.vbs)|*.vbs|ubファイル(*.ub)|*.ub|rbファイル(*.rb)|*.rb|全てのファイル|*.*" '2013.1.23

    Private Const URLGP As String = "http://calc-site.example/js/genperm.js" 'Web上の擬似乱数生成関数設置場所

    '設定ファイルの内容を格納する

#Region " Windows フォーム デザイナーで生成されたコード "

    ''' <summary>
    ''' Friend, so other code in the same assembly can read or replace these controls. Assigning a
    ''' new control to a WithEvents field detaches Handles-bound handlers from the old control and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutAToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OptionOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DegDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Comma0ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comma3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comma4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VariablesVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScaleSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxTToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadMeRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ToolsTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The Σ and Π names start with Greek capitals, which Visual Basic accepts because identifiers
    ''' may contain Unicode letters. The Ε and Μ names below may also begin with Greek letters that
    ''' look like Latin E and M. Copy these names from the declarations rather than retyping them,
    ''' since a Handles clause must match the identifier exactly.
    ''' </summary>
    Friend WithEvents ΣToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΣToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΠToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΠToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΕToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΜToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The buttons are declared out of numeric order and with gaps in the numbering. Field order
    ''' has no effect on the window: each button's position and tab order come from its Location and
    ''' TabIndex properties when the control is created.
    ''' </summary>
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button85 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button86 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button87 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button88 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button89 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button90 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Button77 As System.Windows.Forms.Button
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button91 As System.Windows.Forms.Button
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    ''' <summary>
    ''' Its place in a menu is set by the Items collection it is added to, not by where this field
    ''' is declared.
    ''' </summary>
    Friend WithEvents RunRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#End Region

End Class
