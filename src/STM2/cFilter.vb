Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Running average over a circular buffer. Slots are 1 to size, and slot 0 is never used. Size is
''' always at least 1, because New sets it and the setter ignores values of 0 or less. This keeps
''' the Mod in Push from dividing by zero.
''' </summary>
Friend Class cFilter
    ' Array to hold filtered data 
    Private mdFilterArray() As Double
    ' Size of array 
    Private mlArraySize As Integer
    ' Pointer to current element of the array 
    Private mlArrayIndex As Integer
    ' TRUE/FALSE if array is full (Index = size) 
    Private mbArrayFull As Boolean
    ' Running sum of array elements 
    Private mdFilterSum As Double


    '==============================================================================
    '
    '       Sub/Function:   WRITE(Size)           
    '
    '       Description:    Set the length (the number of array elements) of the filter. 
    '                      
    '       INPUT(S)  :     Length  - New length for array.  Any data greater than the 
    '                                 new length will be discarded.
    '       OUTPUT(S) :     None
    '
    '==============================================================================
    Public Property Size() As Integer
        Get
            Size = mlArraySize
        End Get
        Set(ByVal Value As Integer)
            Dim dMean As Double
            Dim i As Short
            Dim lOldLength As Integer

            If Value > 0 Then
                lOldLength = mlArraySize
                ' The mean is read before the size changes, because Average divides by the old
                ' size.
                dMean = Average
                mlArraySize = Value
                ReDim Preserve mdFilterArray(mlArraySize)
                ' When shrinking below the write position, the position is clamped and the buffer
                ' counts as full.
                If mlArrayIndex >= mlArraySize Then
                    mlArrayIndex = mlArraySize
                    mbArrayFull = True
                ElseIf mbArrayFull Then
                    ' When a full buffer grows, new slots take the old mean so the average does
                    ' not jump. For example, size 2 holding 4 and 6 grows to 4 holding 4, 6, 5, 5.
                    ' A buffer not yet full keeps its empty slots, which later pushes fill.
                    For i = lOldLength + 1 To mlArraySize
                        mdFilterArray(i) = dMean
                    Next
                End If

                ' Rebuild the sum from slot 1, since the size change added or dropped values.
                mdFilterSum = 0.0# ' Reset the array sum
                For i = 1 To mlArraySize ' Sum the entire
                    mdFilterSum = mdFilterSum + mdFilterArray(i) ' array before returning
                Next i
            End If
        End Set
    End Property

    '==============================================================================
    '
    '       Sub/Function:   READ(Average)           
    '
    '       Description:    Returns the average of all array elements up to the current 
    '                      
    '       INPUT(S) :      None
    '       OUTPUT(S):      Average
    '
    '==============================================================================
    Public ReadOnly Property Average() As Double
        Get
            ' Until the buffer wraps, only the pushed values count. For example, size 4 after
            ' pushing 2 and 4 gives 6 / 2 = 3.
            If mlArrayIndex > 0 Then
                If mbArrayFull Then
                    Average = mdFilterSum / mlArraySize
                Else
                    Average = mdFilterSum / mlArrayIndex
                End If
            Else
                Average = 0
            End If
        End Get
    End Property

    '==============================================================================
    '
    '       Sub/Function:   READ(Last)           
    '
    '       Description:    Returns the current element of the filter array.
    '                      
    '       INPUT(S):       Index - Must lie within the bounds of the array.
    '       OUTPUT(S):      The value of the current element of the array.  
    '                       If Index is out of range, Nothing is returned.
    '
    '==============================================================================
    Default Public ReadOnly Property Last(ByVal Index As Integer) As Object
        Get
            If (Index <= UBound(mdFilterArray)) And (Index >= LBound(mdFilterArray)) Then
                Last = mdFilterArray(mlArrayIndex)
            Else
                Last = Nothing
            End If

        End Get
    End Property

    '==============================================================================
    '
    '       Sub/Function:   Push(NewValue)           
    '
    '       Description:    Adds an element to the array.  The oldest array element 
    '                       pushed off if the array is full.
    '                      
    '       INPUT(S) :      NewValue - Value to push into array.
    '       OUTPUT(S):      None
    '
    '==============================================================================
    Public Sub Push(ByVal dValue As Double)

        ' The index cycles 1, 2, ..., size, 1. Before the first wrap, the slot being replaced
        ' still holds 0, so the sum stays exact.
        mlArrayIndex = mlArrayIndex Mod mlArraySize + 1
        mdFilterSum = mdFilterSum - mdFilterArray(mlArrayIndex) + dValue
        mdFilterArray(mlArrayIndex) = dValue
        If mlArrayIndex = mlArraySize Then
            mbArrayFull = True
        End If

    End Sub


    '==============================================================================
    '
    '       Sub/Function:   Clear()          
    '
    '       Description:    Resets the filter array.
    '                      
    '       INPUT(S) :      None
    '       OUTPUT(S):      None
    '
    '==============================================================================
    Public Sub Clear()

        ' ReDim without Preserve zeroes every slot but keeps the size.
        ReDim mdFilterArray(mlArraySize)
        mdFilterSum = 0.0#
        mlArrayIndex = 0
        mbArrayFull = False

    End Sub

    '==============================================================================
    '
    '       Sub/Function:   FILL             
    '
    '       Description:    Resets the filter array to a set value.
    '                      
    '       INPUT(S) :      NEW_VALUE - Value to initialize the array to.
    '       OUTPUT(S):      None
    '
    '==============================================================================
    Public Sub Fill(ByVal dValue As Double)
        Dim lIndex As Integer
        For lIndex = 1 To mlArraySize
            mdFilterArray(lIndex) = dValue
        Next lIndex
        mdFilterSum = dValue * mlArraySize
        mbArrayFull = True
        ' Index 1 makes Average non-zero. Because full is set, it divides by the whole size.
        mlArrayIndex = 1
    End Sub

    '==============================================================================
    '
    '       Sub/Function:   Class_Initialize()           
    '
    '       Description:    Initialize the array size to 1.
    '                      
    '       INPUT(S)  :     None
    '       OUTPUT(S) :     None
    '
    '==============================================================================
    Private Sub InitializeBuffer()
        mlArraySize = 1
        ReDim mdFilterArray(mlArraySize)


    End Sub
    Public Sub New()
        MyBase.New()
        InitializeBuffer()
    End Sub
End Class
