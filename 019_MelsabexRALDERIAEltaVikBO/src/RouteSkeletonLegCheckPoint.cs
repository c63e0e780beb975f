/*
 * Declares an empty route skeleton leg checkpoint type that has only a parameterless constructor.
 */
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO
{
   public class RouteSkeletonLegCheckPoint
    {
       public RouteSkeletonLegCheckPoint () {}
    }
}
