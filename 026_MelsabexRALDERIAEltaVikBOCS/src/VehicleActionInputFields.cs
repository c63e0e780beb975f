/*
 * Serializable description of one input control that an action exposes, linking a control name and
 * type to the action property it fills, with a required flag and value limits.
 */
using System;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	[Serializable]
	public class VehicleActionInputFields
	{

		public InputTypeOption ControlType { get; set; }

		public string ControlName { get; set; }

		public string ClassPropertyIdentifier { get; set; }

		public string StringValue { get; set; }

		public bool IsRequired { get; set; }

		public string MaxLength { get; set; }

		public int IntMinValue { get; set; }

		public int IntMaxValue { get; set; }

	}
}
