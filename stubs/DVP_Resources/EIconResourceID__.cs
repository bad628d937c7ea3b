// Stand-in for the resource library's icon ids (the names the tree asks for).
namespace DVP_Resources
{
    public enum EIconResourceID__
    {
        DVP_RESOURCE_ID_PROGRAM_ICON = 1,
        ID_DVPLOGO16_H = 2,
        ICON_VT_PLUS_START_300X300_ICON = 3,
        ICON_MODULE_ICO = 4,
    }
}
