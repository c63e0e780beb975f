/*
 * Lists five input kinds as a serializable enum with explicit values 1 to 5, so the default value
 * 0 names no member.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.BO.CS;
using Melsabex.RALDERIA.DA;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    [Serializable]
    public enum InputTypeOption
    {
        TEXT = 1,
        DROPDOWN = 2,
        DATE = 3,
        DATETIME = 4,
        NUMERIC = 5
    }
   
}  
