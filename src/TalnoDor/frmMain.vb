' Declares the main window as a partial, designer-attributed class deriving from the MaterialSkin
' MaterialForm, with one WithEvents field per control, menu item, column header and timer so that
' Handles clauses can attach to them. The constructor runs InitializeComponent after the field
' initializers below have already created the cached item list, the shared timer and the worker
' thread aimed at fnLoadPasswords. That thread is only built here, not started, so whatever starts
' it decides when password loading runs. Dispose releases the component container and then always
' hands control to the base form, even if that release throws.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits MaterialSkin.Controls.MaterialForm

#Region " Construction "

    ''' <summary>
    ''' A WithEvents field attaches every Handles clause for it when an object is assigned and
    ''' detaches them when it is reassigned or set to Nothing. These fields therefore stay Nothing,
    ''' with no handlers attached, until something assigns them, and replacing one at run time moves
    ''' the event wiring to the new object.
    ''' </summary>
    Friend WithEvents MaterialTabSelector1 As MaterialSkin.Controls.MaterialTabSelector
    Friend WithEvents MaterialTabControl1 As MaterialSkin.Controls.MaterialTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MaterialFlatButton1 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents MaterialFlatButton2 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents rbLight As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbDark As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblProductName As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblVersion As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lv1 As MaterialSkin.Controls.MaterialListView
    ''' <summary>
    ''' The order and numbering of these ColumnHeader fields say nothing about column order in lv1.
    ''' The list view shows columns in the order they sit in its Columns collection, so
    ''' ColumnHeader5 or ColumnHeader9 can appear anywhere.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblPswHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialContextMenuStrip1 As MaterialSkin.Controls.MaterialContextMenuStrip
    Friend WithEvents AddPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator fields such as ToolStripMenuItem1 are dividers despite their names, not
    ''' commands; only the ToolStripMenuItem-typed fields are clickable entries in the context menu.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletePasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyUsernameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformAutotapyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCopyright As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LockApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddPsw As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents OpenSiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MaterialFlatButton3 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton4 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblAPIStatus As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider1 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents MaterialFlatButton5 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblAPIStatusTitle As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblTitle2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider2 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents lblTitle3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider4 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents lblTitle5 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider3 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents lblTitle6 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider5 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents MaterialLabel7 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblDBSyncStatus As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblPremiumInfo As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton9 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton10 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton11 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnBuyPremium As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents rbOnline As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbLocal As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel8 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnEnableOnline As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents ChangeDatabasePasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStartAPIStatus As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton6 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialLabel9 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton7 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblDefaultPswLength As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents PerformanceTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Dispose disposes only this container. Components that are not registered in it, such as the
    ''' shared tmrDeploymentRefresh, are not released through it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer '  required by designer

    ''' <summary>
    ''' The WithEvents declarations continue past the container field, and their position has no
    ''' effect, since each one stays Nothing until code assigns it.
    ''' </summary>
    Friend WithEvents FilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyDescriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaterialFlatButton8 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblAutoClipboardClearTime As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel11 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents rbDarkRed As MaterialSkin.Controls.MaterialRadioButton
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. Its
    ''' handlers can therefore touch controls directly, but they run only while that thread is free,
    ''' unlike work done on _workerThread.
    ''' </summary>
    Friend WithEvents tmrInactivity As System.Windows.Forms.Timer
    Friend WithEvents MaterialFlatButton12 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblInactivityTimeout As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel12 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton15 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton13 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton17 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton16 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton14 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents rbEdit As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbCopy As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel10 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents rbNorsaLor As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbRijndael As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel13 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton18 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ImportPasswordsFromWebBrowsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecentlyDeletedPasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents rbAutoUpdate As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbManualUpdate As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel14 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnDeployment As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialLabel15 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblTitle4 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider6 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents ImportSharedPasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShareSelectedPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents MaterialFlatButton19 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel4 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton20 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton21 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialFlatButton22 As MaterialSkin.Controls.MaterialFlatButton

    ''' <summary>
    ''' Field initializers such as _cachedItems and _workerThread run after the base MaterialForm
    ''' constructor and before this body. They already exist when InitializeComponent runs, while
    ''' the controls do not yet exist when those initializers execute.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region " Declarations "

    Private _isInitialized As Boolean = False
    ''' <summary>
    ''' Created up front, so the list is empty rather than Nothing once the form is constructed; a
    ''' class-level Dim field is Private.
    ''' </summary>
    Dim _cachedItems As List(Of ListViewItem) = New List(Of ListViewItem)
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Dim _statusText As String

#End Region

    ''' <summary>
    ''' Because it is Shared, this one timer belongs to the frmMain type rather than to each window.
    ''' It is created once when the type is first initialized, and every instance sees the same
    ''' object. Disposing one form does not release it, because it is created apart from
    ''' _components.
    ''' </summary>
    Friend Shared WithEvents tmrDeploymentRefresh As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    ''' <summary>
    ''' AddressOf fnLoadPasswords binds the delegate to this form instance, so the thread will run
    ''' that method against this window's fields. The Thread is only constructed here, and a .NET
    ''' Thread can be started once, so running the load a second time needs a new Thread object.
    ''' </summary>
    Dim _workerThread As Thread = New Thread(AddressOf fnLoadPasswords)
    ''' <summary>
    ''' Starts at 0 for each new form, while tmrDeploymentRefresh is one object shared by all forms.
    ''' </summary>
    Dim _idleSeconds As Integer = 0

    ''' <summary>
    ''' Until assigned, this reads FormWindowState.Normal, the enum's zero value. Any comparison
    ''' made before the first assignment treats the window as having been in the normal state.
    ''' </summary>
    Dim _lastWindowState As FormWindowState

#Region " Events "

    ''' <summary>
    ''' The debugger steps over this method instead of stopping in it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the container throws;
        ' that exception still propagates after MyBase.Dispose has run.
        Try
            ' disposing is False when the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is touched only on an explicit
            ' Dispose. AndAlso also skips the call when no container was ever created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passes the same flag on so MaterialForm and the underlying Form release their own
            ' window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
