/*
 * Fifteen text alignment modes, numbered 0 to 14 in declaration order and embedded as an AutoCAD
 * COM interop type. The drawing code sets acAlignmentCenter and then places each text by its
 * TextAlignmentPoint.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace AutoCAD
{
    [Guid("F0C90F60-7727-41AF-B14F-195430F4A57E")]
    [TypeIdentifier("aa9a2205-75aa-43ad-9138-1767f1bb5e0c", "AutoCAD.AcAlignment")]
    public enum AcAlignment
    {
        acAlignmentLeft,
        acAlignmentCenter,
        acAlignmentRight,
        acAlignmentAligned,
        acAlignmentMiddle,
        acAlignmentFit,
        acAlignmentTopLeft,
        acAlignmentTopCenter,
        acAlignmentTopRight,
        acAlignmentMiddleLeft,
        acAlignmentMiddleCenter,
        acAlignmentMiddleRight,
        acAlignmentBottomLeft,
        acAlignmentBottomCenter,
        acAlignmentBottomRight
    }
}
