' Stand-in for Microsoft.VisualBasic.Compatibility, which is not to be had on this machine: the
' VB6 control arrays, FileListBox and FixedLengthString, with only the members the program calls.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Controls of one kind, looked up by the index the designer gives each with SetIndex.
    ''' </summary>
    Public Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mItems As New SortedList(Of Short, T)

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Overridable Sub SetIndex(ByVal o As T, ByVal Index As Short)
            mItems(Index) = o
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return mItems.Keys(mItems.IndexOfValue(o))
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return mItems(Index)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Raises Click for a click on any member button, with that button as sender.
    ''' </summary>
    Public Class ButtonArray
        Inherits ControlArray(Of Button)
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As Button, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits ControlArray(Of ComboBox)
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As ComboBox, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)
        Public Event TextChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As TextBox, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.TextChanged, Sub(sender, e) RaiseEvent TextChanged(sender, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits ControlArray(Of GroupBox)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits ControlArray(Of CheckBox)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    ''' <summary>
    ''' Lists the names of the files in Path that match Pattern, in name order. Hidden and system
    ''' files are listed only when Hidden and System are set.
    ''' </summary>
    Public Class FileListBox
        Inherits ListBox

        Private mPath As String = ""
        Private mPattern As String = "*.*"

        Public Property Archive As Boolean = True
        Public Property Hidden As Boolean
        Public Property Normal As Boolean = True
        Public Property [ReadOnly] As Boolean = True
        Public Property System As Boolean

        Public Property Path As String
            Get
                Return mPath
            End Get
            Set(ByVal value As String)
                mPath = value
                Refill()
            End Set
        End Property

        Public Property Pattern As String
            Get
                Return mPattern
            End Get
            Set(ByVal value As String)
                mPattern = value
                Refill()
            End Set
        End Property

        Public ReadOnly Property FileName As String
            Get
                Return CStr(SelectedItem)
            End Get
        End Property

        Private Sub Refill()
            Items.Clear()
            If mPath = "" OrElse Not Directory.Exists(mPath) Then Return
            Dim names As New List(Of String)
            For Each f As String In Directory.GetFiles(mPath, mPattern)
                Dim attributes As FileAttributes = File.GetAttributes(f)
                ' Only the Hidden and System flags filter the list here: Archive, Normal and
                ' ReadOnly are stored but never read. The compatibility FileListBox also uses
                ' those three to choose which files it shows.
                If (attributes And FileAttributes.Hidden) <> 0 AndAlso Not Hidden Then Continue For
                If (attributes And FileAttributes.System) <> 0 AndAlso Not System Then Continue For
                names.Add(IO.Path.GetFileName(f))
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            Items.AddRange(names.ToArray())
        End Sub
    End Class

    ''' <summary>
    ''' A string of a fixed length: Value is padded with spaces or cut to that length.
    ''' </summary>
    Public Class FixedLengthString
        Private ReadOnly mLength As Integer
        Private mValue As String

        Public Sub New(ByVal MaxChars As Integer)
            mLength = MaxChars
            Value = ""
        End Sub

        Public Property Value As String
            Get
                Return mValue
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                If value.Length > mLength Then value = value.Substring(0, mLength)
                mValue = value.PadRight(mLength)
            End Set
        End Property
    End Class

End Namespace
