' Holds a serializable record of eleven text settings and a list of such records, backed by an
' ArrayList and exposed through ICollection. Records enter only through Add and leave only through
' DeleteAll, so the indexer and enumerator see them in insertion order. Both classes are
' Serializable, so the imported BinaryFormatter can write and read a whole list.
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Array
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
<Serializable()> Public Class WSerialInfo1

    ''' <summary>
    ''' Every value, including numeric-sounding ones such as Mass or TimeConst, is stored as the
    ''' given string with no parsing or checking.
    ''' </summary>
    Public Sub New(ByVal DescName As String, ByVal Model As String, ByVal Active As String, ByVal Velocity As String, ByVal Slider As String, ByVal LSL As String, ByVal USL As String, ByVal Mass As String, ByVal CofMass As String, ByVal KillPoints As String, ByVal TimeConst As String)

        DescsItem = DescName
        ModelItem = Model
        ActiveItem = Active
        VelocityItem = Velocity
        SliderItem = Slider
        LSLItem = LSL
        USLItem = USL
        MassItem = Mass
        CofMassItem = CofMass
        KillPointsItem = KillPoints
        TimeConstItem = TimeConst

    End Sub

    ''' <summary>
    ''' OptionalField lets binary deserialization succeed when the stored data lacks this field; the
    ''' field is then left Nothing.
    ''' </summary>
    <OptionalField>
    Public DescsItem As String
    <OptionalField>
    Public ModelItem As String
    <OptionalField>
    Public ActiveItem As String
    <OptionalField>
    Public VelocityItem As String
    <OptionalField>
    Public SliderItem As String
    <OptionalField>
    Public LSLItem As String
    <OptionalField>
    Public USLItem As String
    <OptionalField>
    Public MassItem As String
    <OptionalField>
    Public CofMassItem As String
    <OptionalField>
    Public KillPointsItem As String
    <OptionalField>
    Public TimeConstItem As String
End Class

<Serializable()>
Public Class WSerialList
    Implements ICollection
    Public collectionName As String
    Private SerialArray As New ArrayList

    ''' <summary>
    ''' The ArrayList element is converted back to WSerialInfo1 here; an index outside 0 to Count-1
    ''' throws.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As WSerialInfo1
        Get
            Return SerialArray(index)
        End Get
    End Property

    Public Sub CopyTo(ByVal array As Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        SerialArray.CopyTo(array, index)
    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Count = SerialArray.Count
        End Get
    End Property

    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returning the list itself while IsSynchronized is False means callers must lock on it
    ''' themselves for shared use.
    ''' </summary>
    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Return Me
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.ICollection.GetEnumerator
        Return SerialArray.GetEnumerator
    End Function

    ''' <summary>
    ''' Returns the new count, not the new item's index: adding to an empty list returns 1 while the
    ''' item sits at index 0.
    ''' </summary>
    Public Function Add(ByVal newGage As WSerialInfo1) As Integer
        SerialArray.Add(newGage)
        Return SerialArray.Count
    End Function

    Public Sub DeleteAll()
        SerialArray.Clear()
    End Sub

End Class
'----------------------------------------------------------------------------------------------------------
