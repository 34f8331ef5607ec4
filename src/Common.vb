Friend Structure comm
    ''' <summary>
    ''' Dim in a Structure declares Public fields, so code outside the type can read and write each
    ''' one.
    ''' </summary>
    Dim commodity As String, sdat As String, open As Double, rece As Double, tota As Double, sale As Double, shor As Double, clos As Double
    Dim InTr As Double, FromC As String, OutTr As Double, ToC As String
End Structure

Friend Structure dupItem
    ''' <summary>
    ''' qty is Single, while comm stores its amounts as Double.
    ''' </summary>
    Dim cnam As String, qty As Single
End Structure
