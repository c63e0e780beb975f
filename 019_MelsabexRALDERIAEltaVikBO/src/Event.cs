/*
 * Wraps an Event business entity: the parameterless constructor creates empty Properties, and the
 * name constructor chains to it so the DA lookup fills that existing object by event name.
 */
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class Event
    {
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.Event Properties { get; set; }

        public Event()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Event();
        }

        public Event(string eventName)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Event objEvent = new Melsabex.RALDERIA.EltaVik.DA.Event();
            objEvent.getObjectInfo(eventName, Properties);
        }
    }
}
