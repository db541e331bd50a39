''' <summary>
''' 대화상자 폼의 기본형. 확인(btnOK)은 스스로 닫지 않고, 상속한 폼이 검사 후 DialogResult를 정한다.
''' 취소(btnCancel)는 Cancel로 닫는다.
''' </summary>
Public Class _00frmShowDialog
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' btnOK has no DialogResult of its own, unlike btnCancel, so clicking it leaves the dialog
    ''' open.
    ''' </summary>
    Friend WithEvents btnOK As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnCancel As NControlLibrary3.VistaControls.VistaButton

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' InitializeComponent here never assigns components, so this check is only for derived forms.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.btnOK = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnCancel = New NControlLibrary3.VistaControls.VistaButton()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(216, 232)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 100
        Me.btnOK.Text = "확인"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(312, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "취소"
        '
        '_00frmShowDialog
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 264)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_00frmShowDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OMR프로"
        Me.ResumeLayout(False)
    End Sub

End Class
