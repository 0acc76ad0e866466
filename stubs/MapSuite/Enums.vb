' Stand-in for the map library: the enums of the MapSuite namespace.
Namespace MapSuite
    Public Enum PanDirection
        Left
        Right
        Up
        Down
    End Enum

    Public Enum PointStyleEnum
        Circle
        Square
        Star
        Custom
        Bitmap
    End Enum

    Public Enum StyleType
        Custom
    End Enum

    Public Enum SpatialQueryContainment
        FullyContaining = 0
        Containing = 1
        Contained = 2
        Intersecting = 3
        ContainingCentroid = 4
        Outside = 5
        FullyOutside = 6
        None = 7
    End Enum
End Namespace
