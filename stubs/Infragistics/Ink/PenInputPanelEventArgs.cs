// Stand-in for the Infragistics.Win.Ink pen input panel event arguments that 002_InfragisticsWinInk's delegates name.
using System;

namespace Infragistics.Win.Ink
{
    public class PenInputPanelDroppingDownEventArgs : EventArgs { }
    public class PenInputPanelClosedUpEventArgs : EventArgs { }
}
