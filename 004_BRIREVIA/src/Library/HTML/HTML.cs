using System.Runtime.CompilerServices;

namespace BRIREVIA.Library.HTML
{
    /// <summary>
    /// Table  : 0 , Row : 1 , Cell : 2
    /// </summary>
    public enum ObjectType { Table, Row, Cell };

    /// <summary>
    /// RightToLeft : 0 , LeftToRight : 1
    /// </summary>
    public enum TableDirection { RightToLeft, LeftToRight };
}
