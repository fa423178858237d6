/*
 * Checks that driver failures surface as ExternalException: setWavelength(2000) on an opened meter
 * gives the driver's text "Parameter 2 out of range" and a negative ErrorCode, and opening
 * "GPIB::1" throws too.
 */
using System;
using System.Runtime.InteropServices;
using Thorlabs.PM100D_32.Interop;
using Xunit;

public class PM100DTests
{
    const string Resource = "USB0::0x1313::0x8078::P0000001::INSTR";

    [Fact]
    public void NegativeStatusBecomesExternalExceptionWithTheDriversMessage()
    {
        using (var pm = new PM100D(Resource, true, true))
        {
            var e = Assert.Throws<ExternalException>(() => pm.setWavelength(2000));
            Assert.Equal("Parameter 2 out of range", e.Message);
            Assert.True(e.ErrorCode < 0);
        }
        Assert.Throws<ExternalException>(() => new PM100D("GPIB::1", false, false));
    }
}
