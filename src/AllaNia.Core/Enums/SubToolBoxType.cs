/*
 * Secondary tool box panels, from colour and thickness to timer, plus a Null member.
 */
namespace AllaNia.Core.Enums
{
    public enum SubToolBoxType
    {
        Null,
        ColorAndThicknessBox,
        OnlyColorBox,
        EraserSizeBox,
        SelectShapeBox,
        SelectPageBox,
        NumericKeyboardBox,
        SettingBox,
        TimerBox
    }
}
