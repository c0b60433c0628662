Imports System.Windows.Forms

Public Class QuaneNex_ProgressBar

    Private mvarP_i32Maximum As Int32
    Friend P_i16Maximum As Int32

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        frmQuaneNex_ProgressBar_Initialize()
    End Sub

    Private Sub frmQuaneNex_ProgressBar_Initialize()
        'The First time ProgessBar values can be changed 
        'BEFORE the QuaneNex_ProgressBar.Show

        'Minimum value is aways 1; not 0
        'Maximum value is to be set; Default = 100 
        mvarP_i32Maximum = 100

    End Sub
    Public Sub UpdateProgressBar()
        Me.prgEvteVan_ProgressBar.PerformStep()
    End Sub
    Private Sub QuaneNex_ProgressBar_Load( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        prgEvteVan_ProgressBar.Visible = True
        ' Counting starts at 1, so with the default 100 the bar is full after 99 UpdateProgressBar
        ' calls; further steps stay at Maximum.
        prgEvteVan_ProgressBar.Minimum = 1
        ' Maximum is copied only at Load, so P_i32Maximum must be set before Show; later changes
        ' don't reach the bar.
        prgEvteVan_ProgressBar.Maximum = mvarP_i32Maximum
        prgEvteVan_ProgressBar.Value = 1
        prgEvteVan_ProgressBar.Step = 1
    End Sub
    Public Sub ResetStartValue()
        prgEvteVan_ProgressBar.Value = 1
    End Sub

    'Maximum value; Default = 100 
    Public Property P_i32Maximum() As Int32
        Get
            P_i32Maximum = mvarP_i32Maximum
        End Get
        Set(ByVal value As Int32)
            mvarP_i32Maximum = value
        End Set
    End Property
End Class
