' Part of the main form's class that builds its designer controls in the constructor and holds
' Krypton header-button, split-container, header-group and status-strip fields as event sources.
Partial Public Class frmMain

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before any other
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents buttonSpecLeftRight As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents MainSplitContainerVertical As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private WithEvents GroupRightTop As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents buttonSpecUpDown As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents StatusStrip As System.Windows.Forms.StatusStrip

End Class
