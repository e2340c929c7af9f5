Imports System.Math

''' <summary>
''' Only slots 1 to 8 of XYZData are used as a ring buffer. A step is reported when two compared
''' readings lie on opposite sides of the centre line and the swing is large enough.
''' </summary>
Public Class Algorithm

    Private bufferArraySize As Integer = 8
    Private threshhold As Integer = 3
    Private XYZData(30) ' Stores the sampled values in an array

    Public oldmin As Integer = 0 ' Minimum value sampled before the current minimum
    Public newmin As Integer = 0 ' Minimum value of the current step
    Public oldmax As Integer = 0 ' Maximum value sampled before the current maximum
    Public newmax As Integer = 0 ' Maximum value of the current step
    Public avg As Integer = 0 ' Center-line, halfway between current max & min

    Public rssdat As Integer
    Public currentSampleArrayIndex As Integer = 1
    Public previousSampleArrayIndex As Integer = 0

    Private cyclecount As Integer = 1

    ''' <summary>
    ''' Only X is read; Y and Z are ignored. Returns 1 for a step, otherwise 0.
    ''' </summary>
    Public Function DetectStep(ByVal X As Integer, ByVal Y As Integer, ByVal Z As Integer) As Integer

        ' We will try using just the X value for detecting a step
        cyclecount = cyclecount + 1

        rssdat = X

        If (cyclecount > bufferArraySize) Then
            ' Pinned at 18 so it stays above the buffer size and never grows further.
            cyclecount = bufferArraySize + 10

            ' The slot about to be overwritten holds the oldest sample, so a max or min taken from
            ' it falls back to the previous one.
            If XYZData(currentSampleArrayIndex) = newmax Then newmax = oldmax
            If XYZData(currentSampleArrayIndex) = newmin Then newmin = oldmin

        End If

        XYZData(currentSampleArrayIndex) = rssdat

        If (rssdat > newmax) Then
            oldmax = newmax ' store the new max before the current max
            newmax = rssdat
        End If

        If (rssdat < newmin) Then
            oldmin = newmin ' store the new min before the current min
            newmin = rssdat
        End If

        ' Rounds to even: newmax 10, newmin 3 gives 6.5, which becomes 6.
        avg = CType((newmax + newmin) / 2, Integer)

        previousSampleArrayIndex = currentSampleArrayIndex
        currentSampleArrayIndex += 1

        If (currentSampleArrayIndex > bufferArraySize) Then
            currentSampleArrayIndex = 1
            previousSampleArrayIndex = bufferArraySize

        End If


        ' Requires newmax - newmin of at least 3, with the newest reading below avg and the oldest,
        ' the next to be overwritten, above it.
        If XYZData(previousSampleArrayIndex) < avg And XYZData(currentSampleArrayIndex) > avg And (newmax - newmin) >= threshhold Then

            Return 1
        End If

        Return 0


    End Function
End Class
