/*
 * Callback for a slider editor. The implementer gets the chosen value as a double along with the
 * target property's name, so one consumer can serve several properties.
 */
namespace SolroRa.EntrySet.Design
{
/*********************************** Enums ************************************/

/********************************* Structs ************************************/

/********************************* Delegates **********************************/

/********************************** Class *************************************/

/********************************* Interfaces *********************************/

    interface ISliderUIEditorConsumer
    {
        void ReturnSliderValue(double val, string propertyName);
    }
}
