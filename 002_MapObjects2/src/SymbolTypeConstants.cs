/*
 * Three symbol kinds with implicit values 0, 1 and 2 in declaration order.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [Guid("9BD6A66C-CE75-11D1-AF04-204C4F4F5020")]
    public enum SymbolTypeConstants
    {
        moPointSymbol,
        moLineSymbol,
        moFillSymbol
    }
}
