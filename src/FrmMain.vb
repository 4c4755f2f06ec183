Imports System.Speech.Synthesis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "declarations"

    Private genFns As New GeneralFns
    Private clrFns As New ColorFns
    Private FIO As New FileIO
    ''' <summary>
    ''' One synthesizer instance serves speaking, pausing, resuming and stopping, so pause and
    ''' resume act on whatever this instance is currently speaking.
    ''' </summary>
    Private voiceSynthesis As New SpeechSynthesizer()

    ''' <summary>
    ''' Holds VoiceInfo entries.
    ''' </summary>
    Private voiceList As New List(Of VoiceInfo)
    'voice related module level variables
    '***
    Private count As Integer
    '***
    Private checkPrint As Integer = 1
    Private pageNumber As Integer = 1
    ''' <summary>
    ''' Page numbers here start at 1, not 0.
    ''' </summary>
    Private FromPage As Integer = 1
    Private printPassOne As Boolean = True 'indicates whether a print pass is the first pass. On the first pass through the select text print subroutine, it prints from here to end of first page
    Private searchStart As Integer 'stores cursor position where user entered cursor by clicking into textbox. search starts from this point
    Dim cursorPositionChanged As Boolean = False
    ''' <summary>
    ''' Zero is the position before the first character, the same place the caret sits in an
    ''' empty box.
    ''' </summary>
    Dim LastCursorLocation As Integer = 0
    Private BOFsearchStart As Integer 'stores cursor position where user entered cursor by clicking into textbox. search starts from this point
    Private BOFsearchEnd As Integer 'stores ending position for BOF search. The end of the file
    Private BOFPass As Integer 'tells the BOF search subroutine whether this is the 1st or 2nd search pass. In pass two, the search extends from BOF to original quote start position. In reverse search, pass two searches from EOF to the first find in pass one

    Private EOFsearchStart As Integer
    Private EOFsearchEnd As Integer
    Private EOFPass As Integer
    '***

    'etc
    '***
    Dim itemCount As Integer
    Dim clickNum As Integer = 1
    '***

    Public strMyOriginalText As String 'holds original text before any calculations modify. Used to reset original textbox back to original each target character is evaluated
    Dim messageboxYesNoCancelShown As Boolean = False
    ' ****
    Dim LanguageNumber As String 'Set from a message box YesNoCancel click event. Determines which languge a section marker gets set to, language 0, Language 1 or Language 2
    Dim language0 As String
    Dim language1 As String
    Dim language2 As String
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned.
    ''' </summary>
    Dim help As HelpProvider
    ''' <summary>
    ''' Also Nothing until assigned.
    ''' </summary>
    Dim helpProvider0 As HelpProvider
    ''' <summary>
    ''' Built from the executable's folder rather than the current directory, so the help file
    ''' is found however the program was started; the help folder must be deployed beside the
    ''' executable.
    ''' </summary>
    Dim path As String = Application.StartupPath & "\help\help.chm"
    Dim focusRTBMainSet As Boolean = False
    Dim focusRTB1Set As Boolean = False
    ''' <summary>
    ''' Created together with the form, so this one instance lasts as long as the form.
    ''' </summary>
    Dim getSpecialCharacter As New GetSpecialCharacters
    ''' <summary>
    ''' Kept apart from searchStart, because inserting a special character moves the caret
    ''' independently of any search.
    ''' </summary>
    Private activeTextboxCursorPosition As Integer ' tracks cursor for undo/redo special characters
    ''' <summary>
    ''' Last in, first out, so the most recently pushed position comes back first. Pop or Peek
    ''' on an empty stack throws InvalidOperationException, so Count must be checked first.
    ''' </summary>
    Dim returnStack As New Stack(Of Integer)
    Public languageList As New List(Of String) 'A list of ALL languages in a file; calculated when file loaded; refreshed when search function is invoked
    Dim letter As String = ""

    ''' <summary>
    ''' A plain Form created together with the main form, so this one instance lasts as long as
    ''' the main form does.
    ''' </summary>
    Public FrmOptionsx As New Form

    Private pages As New List(Of page)
    ''' <summary>
    ''' Starts at 0, the start of the text, until a search records a position.
    ''' </summary>
    Private pLocalPropertyCursorPreSearchPosition As Integer = 0

#End Region

    ''' <summary>
    ''' While called with True, keyboard and mouse input to every application stays blocked
    ''' until the same thread calls it again with False, so each True call needs a matching
    ''' False on every exit path, errors included. A False return means the call had no effect.
    ''' </summary>
    Public Declare Function BlockInput Lib "User32" (ByVal fBlockIt As Boolean) As Boolean
    ''' <summary>
    ''' Returns the current position of the scroll box; nBar chooses which scroll bar is read.
    ''' </summary>
    Private Declare Function GetScrollPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer) As Integer
    ''' <summary>
    ''' PostMessageA queues the message and returns at once without waiting for the target
    ''' window to handle it, so nothing that follows can assume the message has already been
    ''' processed.
    ''' </summary>
    Private Declare Function PostMessageA Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean

    ''' <summary>
    ''' Field initializers such as genFns and voiceSynthesis run before this body, so their
    ''' constructors see every control as Nothing; InitializeComponent must stay first, before
    ''' any code that reads a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the designer components
        ' throws, so the form's window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer and managed objects
            ' must not be touched; components is Nothing when the designer added no non-visual
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCapDeCap As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch the
    ''' controls directly, but a long handler freezes the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' A preview runs the same print document page events as a real print, so counters left at
    ''' their end values by one run carry into the next unless they are set back first.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' PrintPage is raised once per page for as long as HasMorePages is set True, so page
    ''' position must live in fields between calls, which is why FromPage, pageNumber and
    ''' printPassOne sit at module level.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeyboardMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RTBMain As SynoLix.RichTextBoxPrintCtrl
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownFile As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemImportSearches As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemExportSearches As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownEdit As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItemUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemReDo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemInsertImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkSetFocusTextbox As System.Windows.Forms.CheckBox
    Friend WithEvents ckWhiteBkgForPrint As System.Windows.Forms.CheckBox
    Friend WithEvents ChOpenFromLastLocation As System.Windows.Forms.CheckBox
    Friend WithEvents btnFrmOptionsClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLanguage0 As System.Windows.Forms.ComboBox

End Class
