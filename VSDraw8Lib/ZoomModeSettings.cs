/*
 * Lists how a page view is scaled, numbered 0 to 5 in order.
 */
namespace VSDraw8Lib
{
    public enum ZoomModeSettings
    {
        zmPercentage,
        zmThumbnail,
        zmTwoPages,
        zmWholePage,
        zmPageWidth,
        zmStretch
    }
}
