' Stand-in for the DevExpress WinForms control suite, which can't be had here: the splash-screen manager that shows a wait form.
Imports System.ComponentModel

Namespace DevExpress.XtraSplashScreen

    ''' <summary>Shows a wait form (an instance of the given form type) over its parent until CloseWaitForm.</summary>
    Public Class SplashScreenManager
        Inherits Component

        Private ReadOnly _parent As Control
        Private ReadOnly _formType As Type
        Private _form As Form

        ''' <summary>
        ''' The fade flags are ignored here, so the form never fades; DevExpress fades the wait form
        ''' in and out when they are True.
        ''' </summary>
        Public Sub New(parentForm As Control, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            _parent = parentForm
            _formType = splashFormType
        End Sub

        Public Sub New(parentForm As Control, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean, parentType As Type)
            Me.New(parentForm, splashFormType, useFadeIn, useFadeOut)
        End Sub

        Public Property ClosingDelay As Integer

        Public ReadOnly Property IsSplashFormVisible As Boolean
            Get
                Return _form IsNot Nothing AndAlso _form.Visible
            End Get
        End Property

        ''' <summary>
        ''' This stub creates and shows the wait form on the calling thread, whereas DevExpress runs
        ''' it on a thread of its own.
        ''' </summary>
        Public Sub ShowWaitForm()
            If IsSplashFormVisible Then Return
            _form = DirectCast(Activator.CreateInstance(_formType), Form)
            _form.ShowInTaskbar = False
            _form.TopMost = True
            Dim owner = _parent?.FindForm()
            If owner IsNot Nothing AndAlso owner.Visible Then
                _form.StartPosition = FormStartPosition.Manual
                Dim area = owner.RectangleToScreen(owner.ClientRectangle)
                _form.Location = New Point(area.Left + (area.Width - _form.Width) \ 2, area.Top + (area.Height - _form.Height) \ 2)
            Else
                _form.StartPosition = FormStartPosition.CenterScreen
            End If
            _form.Show()
            _form.Refresh()
        End Sub

        Public Sub CloseWaitForm()
            If _form Is Nothing Then Return
            _form.Close()
            _form.Dispose()
            _form = Nothing
        End Sub
    End Class

End Namespace
