using System;

namespace Thorlabs.PM100D_32.Interop
{
    /// <summary>
    /// Named values for the driver's numeric parameters. They are const, so each value is copied
    /// into calling assemblies at compile time, and changing one here has no effect on those
    /// assemblies until they are rebuilt.
    /// </summary>
    public class PM100DConstants
    {
        /// <summary>
        /// Register identifiers are plain selectors and are not ordered by function. Each value
        /// must stay unique within this group.
        /// </summary>
        public const Int16 RegSre        = 1;   /* Status report (Service Request Enable) Register*/
        public const Int16 RegEse        = 3;    /* Event Status Enable Register */
 
        /* Measurement Event Register */
        public const Int16 RegMeasEnab   = 16;
        /// <summary>
        /// Ptr and Ntr pair with each Enab identifier, one set for each event register group.
        /// </summary>
        public const Int16 RegMeasPtr    = 17;
        public const Int16 RegMeasNtr    = 18;

        /* Operation Event Register */
        public const Int16 RegOperEnab   = 6;
        public const Int16 RegOperPtr    = 7;
        public const Int16 RegOperNtr    = 8;

        /* Questionable Event Register */
        public const Int16 RegQuesEnab = 11;
        public const Int16 RegQuesPtr  = 12;
        public const Int16 RegQuesNtr  = 13;

        /* Auxiliary Event Register */
        public const Int16 RegAuxEnab = 21;
        public const Int16 RegAuxPtr = 22;
        public const Int16 RegAuxNtr = 23;

        /* Status Byte Register */
        public const Int16 RegStb = 0;

        /* Event Status Register */
        public const Int16 RegEsb = 2;

        /* Measurement Event Register */
        public const Int16 RegMeasCond    = 14;
        public const Int16 RegMeasEvent   = 15;

        /* Operation Event Register */
        public const Int16 RegOperCond    = 4;
        public const Int16 RegOperEvent   = 5;

        /* Questionable Event Register */
        public const Int16 RegQuesCond = 9;
        public const Int16 RegQuesEvent = 10;

        /* Auxiliary Event Register */
        public const Int16 RegAuxCond = 19;
        public const Int16 RegAuxEvent = 20;

        /// <summary>
        /// These are double, unlike the Int16 selectors, so they can be passed wherever the driver
        /// expects a frequency as a floating-point value.
        /// </summary>
        public const double LineFreq50 = 50;
        public const double LineFreq60 = 60;

        /// <summary>
        /// Attribute selectors choose which value a query returns: the current setting, the
        /// minimum, the maximum or the default.
        /// </summary>
        public const Int16 AttrSetVal  = 0;
        public const Int16 AttrMinVal  = 1;
        public const Int16 AttrMaxVal  = 2;
        public const Int16 AttrDfltVal = 3;

        /* Sensor Type   */
        public const Int16 SensorTypePdSingle = 1;   /* Single element Photodiode sensor   */
        public const Int16 SensorTypeThermo   = 2;   /* Thermopile sensor                  */
        public const Int16 SensorTypePyro     = 3;   /* Pyroelectric detector              */

        /* Power Unit */
        public const Int16 PowerUnitWatt = 0;      /* Watt     */
        public const Int16 PowerUnitDbm  = 1;      /* Dbm      */
    }
}
