Imports System.ComponentModel

Namespace AMSControl

    ' The program's own control classes. Each is the WinForms control it derives from; the
    ' designers create them with New X(Me.components), which puts the control into the form's
    ' container so that it is disposed with the form.

    Public Class AMSLabel
        Inherits Label
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSButton
        Inherits Button
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSPanel
        Inherits Panel
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSGridView
        Inherits DataGridView
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        ''' <summary>CellClick also for a header click (RowIndex -1), as .NET raises it; Mono raises none, and its
        ''' OnCellClick takes no header cell, so the event is this class's own.</summary>
        Public Shadows Event CellClick As DataGridViewCellEventHandler
        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            RaiseEvent CellClick(Me, e)
        End Sub
        Protected Overrides Sub OnColumnHeaderMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            If Type.GetType("Mono.Runtime") IsNot Nothing Then RaiseEvent CellClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, -1))
            MyBase.OnColumnHeaderMouseClick(e)
        End Sub
    End Class

    Public Class AMSComboBox
        Inherits ComboBox
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSCheckBox
        Inherits CheckBox
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSTextBox
        Inherits TextBox
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSNumericUpDown
        Inherits NumericUpDown
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AmsListBox
        Inherits ListBox
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSPictureBox
        Inherits PictureBox
        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class AMSRadioButton
        Inherits RadioButton
    End Class

    Public Class AMSToolStrip
        Inherits ToolStrip
        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    Public Class AMSToolStripLabel
        Inherits ToolStripLabel
    End Class

    ''' <summary>
    ''' Date box: shows Format (e.g. Custom "   yyyy / MM / dd") and switches to FormatEdit while
    ''' it has the focus.
    ''' </summary>
    Public Class AMSDateBox
        Inherits DateTimePicker

        Private MfmtShow As DateTimePickerFormat

        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property FormatEdit As DateTimePickerFormat = DateTimePickerFormat.Short

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MfmtShow = Me.Format
            Me.Format = FormatEdit
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Me.Format = MfmtShow
            MyBase.OnLeave(e)
        End Sub
    End Class

    ''' <summary>
    ''' Folder chooser owned by the window whose handle is given (mdlUmaCmn.GfnSelectFolder).
    ''' </summary>
    Public Class AMSFolderBrowserDlg

        Private ReadOnly MhwndOwner As IntPtr

        Public Sub New(ByVal VhwndOwner As IntPtr)
            MhwndOwner = VhwndOwner
        End Sub

        Public Property Description As String = ""
        Public Property SelectedPath As String = ""

        ''' <summary>Shows the dialog; on OK SelectedPath is the chosen folder.</summary>
        Public Function ShowDialog() As DialogResult
            Using fbd As New FolderBrowserDialog
                fbd.Description = Description
                fbd.SelectedPath = SelectedPath
                Dim objOwner As Control = Nothing
                If MhwndOwner <> IntPtr.Zero Then objOwner = Control.FromHandle(MhwndOwner)
                Dim rtn As DialogResult
                If objOwner Is Nothing Then
                    rtn = fbd.ShowDialog()
                Else
                    rtn = fbd.ShowDialog(objOwner)
                End If
                If rtn = DialogResult.OK Then SelectedPath = fbd.SelectedPath
                Return rtn
            End Using
        End Function

    End Class

End Namespace
