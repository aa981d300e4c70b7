' Stand-in for the series data of the GSNet charting component, which no registry serves. It holds
' only what VPControls uses: each component of a series is a list of points by index.
Namespace SeriesData

    Public Enum SeriesComponent
        Values = 1
        Labels = 9
    End Enum

    Public Class Series
        Private ReadOnly mComponents As New Dictionary(Of SeriesComponent, List(Of Object))
        Private ReadOnly mBindings As New Dictionary(Of SeriesComponent, Object())

        Public Property SeriesName As String

        ''' <summary>
        ''' Values are read as numbers the way CDbl reads text, so "1,200-" is -1200. Other
        ''' components keep what they are given. Points skipped before index stay Nothing.
        ''' </summary>
        Public Sub SetValue(ByVal component As SeriesComponent, ByVal index As Integer, ByVal value As Object)
            Dim list As List(Of Object) = Points(component)
            While list.Count <= index
                list.Add(Nothing)
            End While
            If component = SeriesComponent.Values Then value = CDbl(value)
            list(index) = value
        End Sub

        Public Function GetValue(ByVal component As SeriesComponent, ByVal index As Integer) As Object
            Return Points(component)(index)
        End Function

        Public Function GetLabel(ByVal component As SeriesComponent, ByVal index As Integer) As String
            Return CStr(GetValue(component, index))
        End Function

        Public Function DataPointCount(ByVal component As SeriesComponent) As Integer
            Return Points(component).Count
        End Function

        Public Sub RemoveComponent(ByVal component As SeriesComponent)
            mComponents.Remove(component)
        End Sub

        ''' <summary>
        ''' Smallest and largest points from first to last (-1: to the end), skipping empty points.
        ''' Both are 0 when there is none.
        ''' </summary>
        Public Sub FindMinMaxValues(ByVal component As SeriesComponent, ByVal first As Integer, ByVal last As Integer, ByRef min As Double, ByRef max As Double)
            Dim list As List(Of Object) = Points(component)
            Dim found As Boolean
            If last < 0 Then last = list.Count - 1
            min = 0
            max = 0
            For i As Integer = first To last
                If list(i) IsNot Nothing Then
                    Dim v As Double = CDbl(list(i))
                    If Not found OrElse v < min Then min = v
                    If Not found OrElse v > max Then max = v
                    found = True
                End If
            Next
        End Sub

        Public Sub BindComponent(ByVal component As SeriesComponent, ByVal provider As Object, ByVal source As String)
            mBindings(component) = New Object() {provider, source}
        End Sub

        Private Function Points(ByVal component As SeriesComponent) As List(Of Object)
            If Not mComponents.ContainsKey(component) Then mComponents(component) = New List(Of Object)
            Return mComponents(component)
        End Function
    End Class

End Namespace
