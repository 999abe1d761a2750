// Stands in for the Zebra CoreScanner SDK (CoreScanner.CCoreScanner): the code only declares fields of this type and never creates one.
namespace CoreScanner
{
    public class CCoreScanner { }
}
