''' <summary>
''' frmTarifa: la maschera è basata su C1!PrintDocument, ovvero su un modello "Word".
''' Contiene una listview con le prestazioni.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTarifa
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), not during
        ' finalization, when other managed objects may already be gone; the Nothing check covers a
        ' form whose components container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the value of disposing, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, Handles clauses can attach event handlers to
    ''' them, and assigning a new object to one of them moves those handlers to it.
    ''' </summary>
    Friend WithEvents FineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrestazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NuovoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pd1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EliminaTutteLePrestazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaLaPrestazioneCorrenteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RiferimentiNormativiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DuplicaLaPrestazioneCorrenteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaLaPrestazioneCorrenteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TornaAlRiepilogoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrestazionePrecedenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrestazioneSuccessivaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ValAllultimaPrestazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PreferenzeToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Api di windows per calcolare i tick precisi dall'accensione del computer
    ''' </summary>
    Private Declare Function GetTickCount& Lib "kernel32" ()
    ''' <summary>
    ''' Field initializers run before the constructor body, so this width of 250 is already set when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim largh_lista As Integer = 250 ' larghezza della lista
    ''' <summary>
    ''' Both flags start False, so any code that reads them before they are set sees the key and
    ''' mouse as released.
    ''' </summary>
    Dim mouseisdown As Boolean = False
    Dim CTRL_premuto As Boolean = False
    ''' <summary>
    ''' This stays Nothing until an item is assigned, so code that reads it must check for Nothing
    ''' first.
    ''' </summary>
    Dim listitem_selezionato As ListViewItem ' contiene l'item selezionato della listbox
    ''' <summary>
    ''' These are Long, the same type declared for the GetTickCount result, so they can hold its
    ''' values directly.
    ''' </summary>
    Dim ora, ora2 As Long

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
