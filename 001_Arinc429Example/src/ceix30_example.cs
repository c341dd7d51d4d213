using System;
using Ceix30ClassLib.api;

namespace Arinc429Example
{
    public class ceix30_example
    {
        /// <summary>
        /// The whole sample runs in this method and is the same on every run: load, define
        /// messages, set rates, run, send one word, poll ten times, stop, close.
        /// </summary>
        static void Main(string[] args)
        {
	            // Board 0 and channel 0 are fixed here. Every api call in this sample addresses
	            // that board, and every receive call reads that channel.
	            short boardNumber = 0;
				short channel = 0;
				int message = 0;
				int i = 0;
				long timeTag = 0;
				api.AR_TIMETAG_TYPE timeTag_structure = new api.AR_TIMETAG_TYPE();

				short status = 0;

				//Set up the board and set the board into normal mode

				status = api.ar_loadslv(boardNumber, 0, 0, 0);

				// Only a status of 1 counts as a successful load. Any other value skips
				// configuration, run and stop, but the close below still runs.
				if(status == api.ARS_NORMAL)
				{
					Console.WriteLine("CEI-x30 Board " + boardNumber + " initialization was successful.");

					//Configure board parameters
					api.ar_define_msg(boardNumber, 0, 50, 0, 0x1110101); //Define message at SAddr 0 with Sender Id 50
					api.ar_define_msg(boardNumber, 1, 50, 0, 0x2220202); //Define message at SAddr 1 with Sender Id 50
					// Both calls return a status into the same variable and neither is checked, so
					// a rejected mode setting goes unnoticed and the loop still runs.
					status = api.ar_set_device_config(boardNumber, 0, api.ARU_RECV_MODE, api.ARU_BUFFERED); // Set receive mode to buffered
					status = api.ar_set_device_config(boardNumber, 1, api.ARU_RECV_MODE, api.ARU_BUFFERED); // Set receive mode to buffered

					//Run the board
					status = api.ar_go(boardNumber);

					//Send a word of data.
					api.ar_putword(boardNumber, 0, 0x09990905);


					//Check for transmission or reception data of the FIFO.
					for (i = 0; i < 10; i++)
					{
						//Get Rx Data in the receive FIFO along with time-stamp data
						//ARINC 429 PCI/104 with Time-Tag options captures the time that it received the
						//last bit of the data and time-stamp is recorded with the user's data. The
						//board can automatically distinguish whether Time-Tag option is present or not.
						status = api.ar_getnext_xt(boardNumber, channel, ref message, ref timeTag_structure);

						//Display the result
						if (status == api.ARS_GOTDATA)
						{
							// This line prints only when ar_getnext_xt returns 4. Any other status
							// in that pass leaves message and the time tag from the previous pass,
							// which are not printed.
							Console.WriteLine("Channel " + channel + " received message: $" + message.ToString("X8") + " time-stamp: " + timeTag_structure.timeTag);

						}

						//Alternative option is to use legacy API ar_get_latest_t
						//Get Rx Data in the receive FIFO, New, Old, Error status along with time-stamp data
						//ARINC 429 PCI/104 with Time-Tag options captures the time that it received the
						//last bit of the data and time-stamp is recorded with the user's data. The
						//board can automatically distinguish whether Time-Tag option is present or not.
						api.ar_get_latest_t(boardNumber, channel, 5, ref message, ref timeTag);
					}

					//Stop the board
					status = api.ar_stop(boardNumber);
				}
				else
				{
					Console.WriteLine("CEI-x30 Board " + boardNumber + " initialization failed with status code: " + status);
				}

                //Close the board        
                status = api.ar_close(boardNumber);

        }

    }
}
